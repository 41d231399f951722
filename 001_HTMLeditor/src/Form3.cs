/*
 * A fixed-size About dialog that shows the editor's name and version. Its OK button is also the
 * Enter key's accept button, and it closes the dialog.
 */
using System;
using System.Drawing;
using System.Windows.Forms;

namespace HTML_editor
{
    public class Form3 : Form
    {
        internal Label Label1;
        internal Label Label2;
        internal Button Button1;

        public Form3()
        {
            this.InitializeComponent();
        }

        private void InitializeComponent()
        {
            this.Label1 = new Label();
            this.Label2 = new Label();
            this.Button1 = new Button();
            this.SuspendLayout();
            //
            // Label1
            //
            this.Label1.AutoSize = true;
            this.Label1.Font = new Font("Microsoft Sans Serif", 14.25f, FontStyle.Bold);
            this.Label1.Location = new Point(20, 20);
            this.Label1.Name = "Label1";
            this.Label1.TabIndex = 0;
            this.Label1.Text = "HTML Editor+";
            //
            // Label2
            //
            this.Label2.AutoSize = true;
            this.Label2.Location = new Point(22, 55);
            this.Label2.Name = "Label2";
            this.Label2.TabIndex = 1;
            this.Label2.Text = "Version 2.1.0";
            //
            // Button1
            //
            this.Button1.Location = new Point(180, 90);
            this.Button1.Name = "Button1";
            this.Button1.Size = new Size(75, 23);
            this.Button1.TabIndex = 2;
            this.Button1.Text = "OK";
            this.Button1.UseVisualStyleBackColor = true;
            this.Button1.Click += new EventHandler(this.Button1_Click);
            //
            // Form3
            //
            this.AcceptButton = this.Button1;
            this.AutoScaleDimensions = new SizeF(6f, 13f);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.ClientSize = new Size(275, 125);
            this.Controls.Add(this.Label1);
            this.Controls.Add(this.Label2);
            this.Controls.Add(this.Button1);
            this.FormBorderStyle = FormBorderStyle.FixedDialog;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "Form3";
            this.StartPosition = FormStartPosition.CenterScreen;
            this.Text = "About";
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        private void Button1_Click(object sender, EventArgs e)
        {
            this.Close();
        }
    }
}
