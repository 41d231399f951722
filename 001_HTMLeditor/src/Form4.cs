/*
 * Shows a "New Project" dialog that seeds the editor in Form1 with starter HTML. On load it
 * preselects HTML and Blank Document. Create Project then copies the template file for the chosen
 * difficulty into Form1's TextBox1, or clears it for a blank document, and closes the dialog. The
 * "?" button and the Help menu open help.html, and About shows Form6.
 */
using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.Windows.Forms;

namespace HTML_editor
{
    public class Form4 : Form
    {
        /// <summary>
        /// Owns both MainMenu instances, which are created with it, so Dispose releases them here.
        /// </summary>
        private IContainer components;
        internal GroupBox GroupBox1;
        internal Label Label2;
        internal Label Label1;
        internal RadioButton RadioButton1;
        internal GroupBox GroupBox2;
        internal RadioButton RadioButton5;
        internal RadioButton RadioButton4;
        internal RadioButton RadioButton3;
        internal RadioButton RadioButton2;
        internal Button Button1;
        internal PictureBox PictureBox1;
        internal Button Button2;
        internal PictureBox PictureBox2;
        internal Label Label3;
        internal MainMenu MainMenu1;
        internal MenuItem MenuItem1;
        internal MenuItem MenuItem3;
        internal MenuItem MenuItem4;
        internal MainMenu MainMenu3;
        internal MenuItem MenuItem2;
        internal MenuItem MenuItem5;
        internal MenuItem MenuItem6;
        internal MenuItem MenuItem7;

        public Form4()
        {
            Load += new EventHandler(Form4_Load);
            this.InitializeComponent();
        }

        protected override void Dispose(bool disposing)
        {
            try
            {
                if (disposing && components != null)
                {
                    components.Dispose();
                }
            }
            finally
            {
                base.Dispose(disposing);
            }
        }

        private void InitializeComponent()
        {
            this.components = new Container();
            ComponentResourceManager resources = new ComponentResourceManager(typeof(Form4));
            this.GroupBox1 = new GroupBox();
            this.Label2 = new Label();
            this.Label1 = new Label();
            this.RadioButton1 = new RadioButton();
            this.GroupBox2 = new GroupBox();
            this.RadioButton5 = new RadioButton();
            this.RadioButton4 = new RadioButton();
            this.RadioButton3 = new RadioButton();
            this.RadioButton2 = new RadioButton();
            this.Button1 = new Button();
            this.PictureBox1 = new PictureBox();
            this.Button2 = new Button();
            this.PictureBox2 = new PictureBox();
            this.Label3 = new Label();
            this.MainMenu1 = new MainMenu(this.components);
            this.MainMenu3 = new MainMenu(this.components);
            this.MenuItem2 = new MenuItem();
            this.MenuItem1 = new MenuItem();
            this.MenuItem3 = new MenuItem();
            this.MenuItem4 = new MenuItem();
            this.MenuItem5 = new MenuItem();
            this.MenuItem6 = new MenuItem();
            this.MenuItem7 = new MenuItem();
            this.GroupBox1.SuspendLayout();
            this.GroupBox2.SuspendLayout();
            ((ISupportInitialize)this.PictureBox1).BeginInit();
            ((ISupportInitialize)this.PictureBox2).BeginInit();
            this.SuspendLayout();
            //
            // GroupBox1
            //
            this.GroupBox1.Controls.Add(this.Label2);
            this.GroupBox1.Controls.Add(this.Label1);
            this.GroupBox1.Controls.Add(this.RadioButton1);
            this.GroupBox1.Location = new Point(21, 37);
            this.GroupBox1.Name = "GroupBox1";
            this.GroupBox1.Size = new Size(432, 115);
            this.GroupBox1.TabIndex = 0;
            this.GroupBox1.TabStop = false;
            this.GroupBox1.Text = "Project Type";
            //
            // Label2
            //
            this.Label2.AutoSize = true;
            this.Label2.Location = new Point(288, 52);
            this.Label2.Name = "Label2";
            this.Label2.Size = new Size(134, 13);
            this.Label2.TabIndex = 2;
            this.Label2.Text = "CSS (.css) - Comming soon";
            //
            // Label1
            //
            this.Label1.AutoSize = true;
            this.Label1.Location = new Point(145, 52);
            this.Label1.Name = "Label1";
            this.Label1.Size = new Size(137, 13);
            this.Label1.TabIndex = 1;
            this.Label1.Text = "PHP (.php) - Comming soon";
            //
            // RadioButton1
            //
            this.RadioButton1.AutoSize = true;
            this.RadioButton1.Location = new Point(24, 50);
            this.RadioButton1.Name = "RadioButton1";
            this.RadioButton1.Size = new Size(115, 17);
            this.RadioButton1.TabIndex = 0;
            this.RadioButton1.TabStop = true;
            this.RadioButton1.Text = "HTML (.html , .htm)";
            this.RadioButton1.UseVisualStyleBackColor = true;
            this.RadioButton1.CheckedChanged += new EventHandler(this.RadioButton1_CheckedChanged);
            //
            // GroupBox2
            //
            this.GroupBox2.Controls.Add(this.RadioButton5);
            this.GroupBox2.Controls.Add(this.RadioButton4);
            this.GroupBox2.Controls.Add(this.RadioButton3);
            this.GroupBox2.Controls.Add(this.RadioButton2);
            this.GroupBox2.Location = new Point(21, 158);
            this.GroupBox2.Name = "GroupBox2";
            this.GroupBox2.Size = new Size(432, 90);
            this.GroupBox2.TabIndex = 1;
            this.GroupBox2.TabStop = false;
            this.GroupBox2.Text = "HTML Code Type";
            //
            // RadioButton5
            //
            this.RadioButton5.AutoSize = true;
            this.RadioButton5.Location = new Point(300, 55);
            this.RadioButton5.Name = "RadioButton5";
            this.RadioButton5.Size = new Size(104, 17);
            this.RadioButton5.TabIndex = 4;
            this.RadioButton5.TabStop = true;
            this.RadioButton5.Text = "Blank Document";
            this.RadioButton5.UseVisualStyleBackColor = true;
            this.RadioButton5.CheckedChanged += new EventHandler(this.RadioButton5_CheckedChanged);
            //
            // RadioButton4
            //
            this.RadioButton4.AutoSize = true;
            this.RadioButton4.Location = new Point(217, 55);
            this.RadioButton4.Name = "RadioButton4";
            this.RadioButton4.Size = new Size(48, 17);
            this.RadioButton4.TabIndex = 3;
            this.RadioButton4.TabStop = true;
            this.RadioButton4.Text = "Hard";
            this.RadioButton4.UseVisualStyleBackColor = true;
            this.RadioButton4.CheckedChanged += new EventHandler(this.RadioButton4_CheckedChanged);
            //
            // RadioButton3
            //
            this.RadioButton3.AutoSize = true;
            this.RadioButton3.Location = new Point(25, 55);
            this.RadioButton3.Name = "RadioButton3";
            this.RadioButton3.Size = new Size(48, 17);
            this.RadioButton3.TabIndex = 2;
            this.RadioButton3.TabStop = true;
            this.RadioButton3.Text = "Easy";
            this.RadioButton3.UseVisualStyleBackColor = true;
            this.RadioButton3.CheckedChanged += new EventHandler(this.RadioButton3_CheckedChanged);
            //
            // RadioButton2
            //
            this.RadioButton2.AutoSize = true;
            this.RadioButton2.Location = new Point(114, 55);
            this.RadioButton2.Name = "RadioButton2";
            this.RadioButton2.Size = new Size(58, 17);
            this.RadioButton2.TabIndex = 1;
            this.RadioButton2.TabStop = true;
            this.RadioButton2.Text = "Normal";
            this.RadioButton2.UseVisualStyleBackColor = true;
            //
            // Button1
            //
            this.Button1.Location = new Point(159, 274);
            this.Button1.Name = "Button1";
            this.Button1.Size = new Size(170, 23);
            this.Button1.TabIndex = 2;
            this.Button1.Text = "Create Project";
            this.Button1.UseVisualStyleBackColor = true;
            this.Button1.Click += new EventHandler(this.Button1_Click);
            //
            // PictureBox1
            //
            this.PictureBox1.BorderStyle = BorderStyle.Fixed3D;
            this.PictureBox1.Location = new Point(149, 266);
            this.PictureBox1.Name = "PictureBox1";
            this.PictureBox1.Size = new Size(188, 38);
            this.PictureBox1.TabIndex = 2;
            this.PictureBox1.TabStop = false;
            //
            // Button2
            //
            this.Button2.Location = new Point(21, 274);
            this.Button2.Name = "Button2";
            this.Button2.Size = new Size(22, 21);
            this.Button2.TabIndex = 3;
            this.Button2.Text = "?";
            this.Button2.UseVisualStyleBackColor = true;
            this.Button2.Click += new EventHandler(this.Button2_Click);
            //
            // PictureBox2
            //
            this.PictureBox2.BorderStyle = BorderStyle.Fixed3D;
            this.PictureBox2.Location = new Point(12, 266);
            this.PictureBox2.Name = "PictureBox2";
            this.PictureBox2.Size = new Size(41, 38);
            this.PictureBox2.TabIndex = 4;
            this.PictureBox2.TabStop = false;
            //
            // Label3
            //
            this.Label3.AutoSize = true;
            this.Label3.Location = new Point(361, 291);
            this.Label3.Name = "Label3";
            this.Label3.Size = new Size(103, 13);
            this.Label3.TabIndex = 5;
            this.Label3.Text = "Project Manager 2.5";
            //
            // MainMenu1
            //
            this.MainMenu1.MenuItems.AddRange(new MenuItem[] { this.MenuItem1, this.MenuItem4 });
            //
            // MainMenu3
            //
            this.MainMenu3.MenuItems.AddRange(new MenuItem[] { this.MenuItem2 });
            //
            // MenuItem2
            //
            this.MenuItem2.Index = 0;
            this.MenuItem2.Text = "File";
            //
            // MenuItem1
            //
            this.MenuItem1.Index = 0;
            this.MenuItem1.MenuItems.AddRange(new MenuItem[] { this.MenuItem3 });
            this.MenuItem1.Text = "File";
            //
            // MenuItem3
            //
            this.MenuItem3.Index = 0;
            this.MenuItem3.Text = "Exit";
            this.MenuItem3.Click += new EventHandler(this.MenuItem3_Click);
            //
            // MenuItem4
            //
            this.MenuItem4.Index = 1;
            this.MenuItem4.MenuItems.AddRange(new MenuItem[] { this.MenuItem5, this.MenuItem6, this.MenuItem7 });
            this.MenuItem4.Text = "Help";
            this.MenuItem4.Click += new EventHandler(this.MenuItem4_Click);
            //
            // MenuItem5
            //
            this.MenuItem5.Index = 0;
            this.MenuItem5.Text = "Help";
            this.MenuItem5.Click += new EventHandler(this.MenuItem5_Click);
            //
            // MenuItem6
            //
            this.MenuItem6.Index = 1;
            this.MenuItem6.Text = "-";
            //
            // MenuItem7
            //
            this.MenuItem7.Index = 2;
            this.MenuItem7.Text = "About";
            this.MenuItem7.Click += new EventHandler(this.MenuItem7_Click);
            //
            // Form4
            //
            this.AutoScaleDimensions = new SizeF(6f, 13f);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.ClientSize = new Size(465, 307);
            this.Controls.Add(this.Label3);
            this.Controls.Add(this.Button2);
            this.Controls.Add(this.Button1);
            this.Controls.Add(this.PictureBox1);
            this.Controls.Add(this.GroupBox2);
            this.Controls.Add(this.GroupBox1);
            this.Controls.Add(this.PictureBox2);
            this.FormBorderStyle = FormBorderStyle.FixedDialog;
            this.Icon = (Icon)resources.GetObject("$this.Icon");
            this.MaximizeBox = false;
            this.Menu = this.MainMenu1;
            this.MinimizeBox = false;
            this.Name = "Form4";
            this.StartPosition = FormStartPosition.CenterScreen;
            this.Text = "New Project";
            this.GroupBox1.ResumeLayout(false);
            this.GroupBox1.PerformLayout();
            this.GroupBox2.ResumeLayout(false);
            this.GroupBox2.PerformLayout();
            ((ISupportInitialize)this.PictureBox1).EndInit();
            ((ISupportInitialize)this.PictureBox2).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        private void Form4_Load(object sender, EventArgs e)
        {
            // RadioButton2 through 5 share GroupBox2, so checking RadioButton5 unchecks the others
            // and a blank document is the default choice.
            this.RadioButton1.Checked = true;
            this.RadioButton5.Checked = true;
        }

        private void RadioButton1_CheckedChanged(object sender, EventArgs e)
        {
        }

        private void RadioButton3_CheckedChanged(object sender, EventArgs e)
        {
        }

        private void RadioButton4_CheckedChanged(object sender, EventArgs e)
        {
        }

        private void RadioButton5_CheckedChanged(object sender, EventArgs e)
        {
        }

        private void Button1_Click(object sender, EventArgs e)
        {
            // The four difficulty buttons share one container, so at most one branch below runs.
            // File names are relative to the current working directory. If ReadAllText throws, for
            // example on a missing file, Close is never reached and the dialog stays open.
            if (this.RadioButton3.Checked)
            {
                HTML_editor.My.MyProject.Forms.Form1.TextBox1.Text = HTML_editor.My.MyProject.Computer.FileSystem.ReadAllText("easyhtml.txt");
            }

            if (this.RadioButton2.Checked)
            {
                HTML_editor.My.MyProject.Forms.Form1.TextBox1.Text = HTML_editor.My.MyProject.Computer.FileSystem.ReadAllText("normalhtml.txt");
            }

            if (this.RadioButton4.Checked)
            {
                HTML_editor.My.MyProject.Forms.Form1.TextBox1.Text = HTML_editor.My.MyProject.Computer.FileSystem.ReadAllText("hardhtml.txt");
            }

            if (this.RadioButton5.Checked)
            {
                HTML_editor.My.MyProject.Forms.Form1.TextBox1.Text = "";
            }

            this.Close();
        }

        private void Button2_Click(object sender, EventArgs e)
        {
            // The relative name is resolved against the current working directory, not the
            // executable's folder.
            Process.Start("help.html");
        }

        private void MenuItem3_Click(object sender, EventArgs e)
        {
            // Closes only this dialog and leaves Form1's text untouched.
            this.Close();
        }

        private void MenuItem4_Click(object sender, EventArgs e)
        {
        }

        private void MenuItem7_Click(object sender, EventArgs e)
        {
            // Show is modeless, so the About form opens without blocking this dialog.
            HTML_editor.My.MyProject.Forms.Form6.Show();
        }

        private void MenuItem5_Click(object sender, EventArgs e)
        {
            // Does the same as the "?" button.
            Process.Start("help.html");
        }
    }
}
