/*
 * Asks for a tag name and, when its button or Enter is pressed, adds that tag to the main editor's
 * text.
 */
using System;
using System.Drawing;
using System.Windows.Forms;

namespace HTML_editor
{
    public class Form7 : Form
    {
        internal Label Label1;
        internal TextBox TextBox1;
        internal Button Button1;

        public Form7()
        {
            this.InitializeComponent();
        }

        private void InitializeComponent()
        {
            this.Label1 = new Label();
            this.TextBox1 = new TextBox();
            this.Button1 = new Button();
            this.SuspendLayout();
            //
            // Label1
            //
            this.Label1.AutoSize = true;
            this.Label1.Location = new Point(12, 15);
            this.Label1.Name = "Label1";
            this.Label1.TabIndex = 0;
            this.Label1.Text = "Tag name:";
            //
            // TextBox1
            //
            this.TextBox1.Location = new Point(80, 12);
            this.TextBox1.Name = "TextBox1";
            this.TextBox1.Size = new Size(180, 20);
            this.TextBox1.TabIndex = 1;
            //
            // Button1
            //
            this.Button1.Location = new Point(160, 45);
            this.Button1.Name = "Button1";
            this.Button1.Size = new Size(100, 23);
            this.Button1.TabIndex = 2;
            this.Button1.Text = "Insert Tag";
            this.Button1.UseVisualStyleBackColor = true;
            this.Button1.Click += new EventHandler(this.Button1_Click);
            //
            // Form7
            //
            this.AcceptButton = this.Button1;
            this.AutoScaleDimensions = new SizeF(6f, 13f);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.ClientSize = new Size(275, 80);
            this.Controls.Add(this.Label1);
            this.Controls.Add(this.TextBox1);
            this.Controls.Add(this.Button1);
            this.FormBorderStyle = FormBorderStyle.FixedDialog;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "Form7";
            this.StartPosition = FormStartPosition.CenterScreen;
            this.Text = "Custom Tag";
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        private void Button1_Click(object sender, EventArgs e)
        {
            // Adds the tag at the end, not at the caret: text "x" and name "p" give "x<p>". An
            // empty box adds "<>".
            HTML_editor.My.MyProject.Forms.Form1.TextBox1.Text = HTML_editor.My.MyProject.Forms.Form1.TextBox1.Text + "<" + this.TextBox1.Text + ">";
            this.Close();
        }
    }
}
