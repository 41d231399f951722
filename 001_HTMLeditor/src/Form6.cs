/*
 * A fixed-size About dialog that shows the project manager's name in bold. Its OK button, also
 * bound to Enter, closes it.
 */
using System;
using System.Drawing;
using System.Windows.Forms;

namespace HTML_editor
{
    public class Form6 : Form
    {
        internal Label Label1;
        internal Button Button1;

        public Form6()
        {
            this.InitializeComponent();
        }

        private void InitializeComponent()
        {
            this.Label1 = new Label();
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
            this.Label1.Text = "Project Manager 2.5";
            //
            // Button1
            //
            this.Button1.Location = new Point(180, 60);
            this.Button1.Name = "Button1";
            this.Button1.Size = new Size(75, 23);
            this.Button1.TabIndex = 1;
            this.Button1.Text = "OK";
            this.Button1.UseVisualStyleBackColor = true;
            this.Button1.Click += new EventHandler(this.Button1_Click);
            //
            // Form6
            //
            this.AcceptButton = this.Button1;
            this.AutoScaleDimensions = new SizeF(6f, 13f);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.ClientSize = new Size(275, 95);
            this.Controls.Add(this.Label1);
            this.Controls.Add(this.Button1);
            this.FormBorderStyle = FormBorderStyle.FixedDialog;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "Form6";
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
