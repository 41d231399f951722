/*
 * A resizable preview window whose single browser control fills its whole client area.
 */
using System.Drawing;
using System.Windows.Forms;

namespace HTML_editor
{
    public class Form2 : Form
    {
        internal WebBrowser WebBrowser1;

        public Form2()
        {
            this.InitializeComponent();
        }

        private void InitializeComponent()
        {
            this.WebBrowser1 = new WebBrowser();
            this.SuspendLayout();
            //
            // WebBrowser1
            //
            this.WebBrowser1.Dock = DockStyle.Fill;
            this.WebBrowser1.Location = new Point(0, 0);
            this.WebBrowser1.Name = "WebBrowser1";
            this.WebBrowser1.Size = new Size(765, 488);
            this.WebBrowser1.TabIndex = 0;
            //
            // Form2
            //
            this.AutoScaleDimensions = new SizeF(6f, 13f);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.ClientSize = new Size(765, 488);
            this.Controls.Add(this.WebBrowser1);
            this.Name = "Form2";
            this.StartPosition = FormStartPosition.CenterScreen;
            this.Text = "View HTML";
            this.ResumeLayout(false);
        }
    }
}
