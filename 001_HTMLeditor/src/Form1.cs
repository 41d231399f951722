/*
 * Runs the main window of a plain-text HTML editor, where the multiline TextBox1 holds the whole
 * document and every edit, file and preview action reads or writes that one text box. Menu items
 * and toolbar buttons reach their handlers through property setters, which attach each control's
 * Click handler when InitializeComponent assigns it. Opening reads the chosen file line by line
 * through the Visual Basic FileSystem API on file number 1 and replaces the text. Saving writes
 * the text back on the same file number. Previewing copies the text into WebBrowser1 on Form2, and
 * other items show Form3, Form4 or Form7 or start external files.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;

namespace HTML_editor {
    /// <summary>
    /// Windows Forms window that keeps each control in an internal virtual property backed by a
    /// private field. The DesignerGenerated attribute marks the class for Visual Basic designer
    /// tooling.
    /// </summary>
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public class Form1 : System.Windows.Forms.Form {
        /// <summary>
        /// Container for components that need disposing. MainMenu1 is constructed with this
        /// container, so disposing the container in Dispose also disposes the menu.
        /// </summary>
        private System.ComponentModel.IContainer components;

        /// <summary>
        /// Builds the form. Form1_Load is hooked before the controls exist, which is harmless
        /// because Load is only raised when the form is first shown, after construction has
        /// finished.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        public Form1() {
            Load += new System.EventHandler(Form1_Load);
            // Assigns every control property, and those assignments run the setters that attach
            // the click handlers, so no click reaches code before this call.
            InitializeComponent();
        }

        /// <summary>
        /// Disposes the component container only when called through Dispose() rather than from a
        /// finalizer (disposing is false then). It then always lets the base Form release its
        /// handle and child controls.
        /// </summary>
        [global::System.Diagnostics.DebuggerNonUserCode()]
        protected override void Dispose(bool disposing) {
            try {
                if (disposing && components != null) {
                    components.Dispose();
                }
            }
            finally {
                // Sits in finally so the base cleanup still runs if disposing the container
                // throws.
                base.Dispose(disposing);
            }
        }

        /// <summary>
        /// Builds the whole UI in one pass. It creates every control, suspends layout on the
        /// toolbar and the form so each property change does not trigger a layout, and configures
        /// the controls. It then nests the menu items into File, Edit, Insert, Font, View and Help
        /// and resumes layout. Images and the window icon are fetched by fixed keys such as
        /// "Open.Image", which must exist in the form's resources. ClientSize 765 by 488 equals the
        /// 25-pixel toolbar plus the 463-pixel text box.
        /// </summary>
        [global::System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent() {
            this.components = new System.ComponentModel.Container();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(Form1));
            this.SaveFileDialog1 = new System.Windows.Forms.SaveFileDialog();
            this.OpenFileDialog1 = new System.Windows.Forms.OpenFileDialog();
            this.ToolStrip1 = new System.Windows.Forms.ToolStrip();
            this.Open = new System.Windows.Forms.ToolStripButton();
            this.Save = new System.Windows.Forms.ToolStripButton();
            this.ToolStripSeparator1 = new System.Windows.Forms.ToolStripSeparator();
            this.ToolStripButton1 = new System.Windows.Forms.ToolStripButton();
            this.ToolStripButton3 = new System.Windows.Forms.ToolStripButton();
            this.TextBox1 = new System.Windows.Forms.TextBox();
            this.MainMenu1 = new System.Windows.Forms.MainMenu(this.components);
            this.MenuItem1 = new System.Windows.Forms.MenuItem();
            this.MenuItem7 = new System.Windows.Forms.MenuItem();
            this.MenuItem2 = new System.Windows.Forms.MenuItem();
            this.MenuItem4 = new System.Windows.Forms.MenuItem();
            this.MenuItem5 = new System.Windows.Forms.MenuItem();
            this.MenuItem6 = new System.Windows.Forms.MenuItem();
            this.MenuItem3 = new System.Windows.Forms.MenuItem();
            this.MenuItem15 = new System.Windows.Forms.MenuItem();
            this.MenuItem17 = new System.Windows.Forms.MenuItem();
            this.MenuItem18 = new System.Windows.Forms.MenuItem();
            this.MenuItem19 = new System.Windows.Forms.MenuItem();
            this.MenuItem20 = new System.Windows.Forms.MenuItem();
            this.MenuItem21 = new System.Windows.Forms.MenuItem();
            this.MenuItem22 = new System.Windows.Forms.MenuItem();
            this.MenuItem8 = new System.Windows.Forms.MenuItem();
            this.MenuItem16 = new System.Windows.Forms.MenuItem();
            this.MenuItem23 = new System.Windows.Forms.MenuItem();
            this.MenuItem26 = new System.Windows.Forms.MenuItem();
            this.MenuItem27 = new System.Windows.Forms.MenuItem();
            this.MenuItem28 = new System.Windows.Forms.MenuItem();
            this.MenuItem25 = new System.Windows.Forms.MenuItem();
            this.MenuItem9 = new System.Windows.Forms.MenuItem();
            this.MenuItem24 = new System.Windows.Forms.MenuItem();
            this.MenuItem10 = new System.Windows.Forms.MenuItem();
            this.MenuItem11 = new System.Windows.Forms.MenuItem();
            this.MenuItem12 = new System.Windows.Forms.MenuItem();
            this.MenuItem13 = new System.Windows.Forms.MenuItem();
            this.MenuItem14 = new System.Windows.Forms.MenuItem();
            this.ToolStrip1.SuspendLayout();
            base.SuspendLayout();
            this.SaveFileDialog1.Filter = "HTML Files (*.html)|*.html| HTM Files (*.htm)|*.htm";
            this.OpenFileDialog1.Filter = "HTML Files (*.html)|*.html| HTM Files (*.htm)|*.htm";
            this.OpenFileDialog1.FilterIndex = 2;
            this.OpenFileDialog1.Title = "Open A Web File";
            this.ToolStrip1.Items.AddRange(new System.Windows.Forms.ToolStripItem[] { this.Open, this.Save, this.ToolStripSeparator1, this.ToolStripButton1, this.ToolStripButton3 });
            this.ToolStrip1.Location = new System.Drawing.Point(0, 0);
            this.ToolStrip1.Name = "ToolStrip1";
            this.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional;
            this.ToolStrip1.Size = new System.Drawing.Size(765, 25);
            this.ToolStrip1.Stretch = true;
            this.ToolStrip1.TabIndex = 4;
            this.ToolStrip1.Text = "ToolStrip1";
            this.Open.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.Open.Image = (System.Drawing.Image)resources.GetObject("Open.Image");
            this.Open.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.Open.Name = "Open";
            this.Open.Size = new System.Drawing.Size(23, 22);
            this.Open.Text = "Open";
            this.Save.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.Save.Image = (System.Drawing.Image)resources.GetObject("Save.Image");
            this.Save.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.Save.Name = "Save";
            this.Save.Size = new System.Drawing.Size(23, 22);
            this.Save.Text = "Save As";
            this.ToolStripSeparator1.Name = "ToolStripSeparator1";
            this.ToolStripSeparator1.Size = new System.Drawing.Size(6, 25);
            this.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.ToolStripButton1.Image = (System.Drawing.Image)resources.GetObject("ToolStripButton1.Image");
            this.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.ToolStripButton1.Name = "ToolStripButton1";
            this.ToolStripButton1.Size = new System.Drawing.Size(23, 22);
            this.ToolStripButton1.Text = "Undo";
            this.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.ToolStripButton3.Image = (System.Drawing.Image)resources.GetObject("ToolStripButton3.Image");
            this.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.ToolStripButton3.Name = "ToolStripButton3";
            this.ToolStripButton3.Size = new System.Drawing.Size(23, 22);
            this.ToolStripButton3.Text = "View HTML";
            this.TextBox1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.TextBox1.Location = new System.Drawing.Point(0, 25);
            this.TextBox1.Multiline = true;
            this.TextBox1.Name = "TextBox1";
            this.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
            this.TextBox1.Size = new System.Drawing.Size(765, 463);
            this.TextBox1.TabIndex = 6;
            this.MainMenu1.MenuItems.AddRange(new System.Windows.Forms.MenuItem[] { this.MenuItem1, this.MenuItem3, this.MenuItem8, this.MenuItem25, this.MenuItem9, this.MenuItem10 });
            this.MainMenu1.Tag = "";
            this.MenuItem1.Index = 0;
            this.MenuItem1.MenuItems.AddRange(new System.Windows.Forms.MenuItem[] { this.MenuItem7, this.MenuItem2, this.MenuItem4, this.MenuItem5, this.MenuItem6 });
            this.MenuItem1.Text = "File";
            this.MenuItem7.Index = 0;
            this.MenuItem7.Text = "New Project";
            this.MenuItem2.Index = 1;
            this.MenuItem2.Text = "Open";
            this.MenuItem4.Index = 2;
            this.MenuItem4.Text = "Save As";
            this.MenuItem5.Index = 3;
            this.MenuItem5.Text = "-";
            this.MenuItem6.Index = 4;
            this.MenuItem6.Text = "Exit";
            this.MenuItem3.Index = 1;
            this.MenuItem3.MenuItems.AddRange(new System.Windows.Forms.MenuItem[] { this.MenuItem15, this.MenuItem17, this.MenuItem18, this.MenuItem19, this.MenuItem20, this.MenuItem21, this.MenuItem22 });
            this.MenuItem3.Text = "Edit";
            this.MenuItem15.Index = 0;
            this.MenuItem15.Text = "Undo";
            this.MenuItem17.Index = 1;
            this.MenuItem17.Text = "-";
            this.MenuItem18.Index = 2;
            this.MenuItem18.Text = "Cut";
            this.MenuItem19.Index = 3;
            this.MenuItem19.Text = "Copy";
            this.MenuItem20.Index = 4;
            this.MenuItem20.Text = "Paste";
            this.MenuItem21.Index = 5;
            this.MenuItem21.Text = "-";
            this.MenuItem22.Index = 6;
            this.MenuItem22.Text = "Select All";
            this.MenuItem8.Index = 2;
            this.MenuItem8.MenuItems.AddRange(new System.Windows.Forms.MenuItem[] { this.MenuItem16, this.MenuItem26, this.MenuItem27, this.MenuItem28 });
            this.MenuItem8.Text = "Insert";
            this.MenuItem16.Index = 0;
            this.MenuItem16.MenuItems.AddRange(new System.Windows.Forms.MenuItem[] { this.MenuItem23 });
            this.MenuItem16.Text = "HTML Tag";
            this.MenuItem23.Index = 0;
            this.MenuItem23.Text = "HTML";
            this.MenuItem26.Index = 1;
            this.MenuItem26.Text = "-";
            this.MenuItem27.Index = 2;
            this.MenuItem27.Text = "Library";
            this.MenuItem28.Index = 3;
            this.MenuItem28.Text = "Custom Tag";
            this.MenuItem25.Index = 3;
            this.MenuItem25.Text = "Font";
            this.MenuItem9.Index = 4;
            this.MenuItem9.MenuItems.AddRange(new System.Windows.Forms.MenuItem[] { this.MenuItem24 });
            this.MenuItem9.Text = "View";
            this.MenuItem24.Index = 0;
            this.MenuItem24.Text = "View HTML";
            this.MenuItem10.Index = 5;
            this.MenuItem10.MenuItems.AddRange(new System.Windows.Forms.MenuItem[] { this.MenuItem11, this.MenuItem12, this.MenuItem13, this.MenuItem14 });
            this.MenuItem10.Text = "Help";
            this.MenuItem11.Index = 0;
            this.MenuItem11.Text = "Help";
            this.MenuItem12.Index = 1;
            this.MenuItem12.Text = "-";
            this.MenuItem13.Index = 2;
            this.MenuItem13.Text = "Check For Updates";
            this.MenuItem14.Index = 3;
            this.MenuItem14.Text = "About";
            base.AutoScaleDimensions = new System.Drawing.SizeF(6f, 13f);
            base.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            base.ClientSize = new System.Drawing.Size(765, 488);
            base.Controls.Add(this.TextBox1);
            base.Controls.Add(this.ToolStrip1);
            base.Icon = (System.Drawing.Icon)resources.GetObject("$this.Icon");
            base.Menu = this.MainMenu1;
            base.Name = "Form1";
            base.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "HTML Editor+";
            this.ToolStrip1.ResumeLayout(false);
            this.ToolStrip1.PerformLayout();
            base.ResumeLayout(false);
            base.PerformLayout();
        }

        /// <summary>
        /// Save dialog shared by every save handler. Its filter has two entries with *.html first;
        /// FilterIndex stays at its default of 1, so .html is preselected. A handler that reassigns
        /// Filter changes it for all later saves, because this one instance is reused.
        /// </summary>
        internal virtual System.Windows.Forms.SaveFileDialog SaveFileDialog1 { [global::System.Diagnostics.DebuggerNonUserCode()] get; [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)] set; }

        /// <summary>
        /// Open dialog shared by every open handler. FilterIndex is 1-based, so the value 2 set in
        /// InitializeComponent preselects the second entry, *.htm, and .html files stay hidden
        /// until the user switches the filter.
        /// </summary>
        internal virtual System.Windows.Forms.OpenFileDialog OpenFileDialog1 { [global::System.Diagnostics.DebuggerNonUserCode()] get; [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)] set; }

        /// <summary>
        /// Backing field for ToolStrip1. Assign it only through the property below, because the
        /// setter is what moves the ItemClicked subscription.
        /// </summary>
        private System.Windows.Forms.ToolStrip _ToolStrip1;
        internal virtual System.Windows.Forms.ToolStrip ToolStrip1 {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get { return _ToolStrip1; }
            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set {
                // A fresh delegate is built on every call, yet removing it still detaches the
                // earlier subscription, because delegates compare equal when they wrap the same
                // target instance and method.
                var handler = new System.Windows.Forms.ToolStripItemClickedEventHandler(ToolStrip1_ItemClicked);
                // Detaches from the outgoing toolbar first so it stops raising
                // ToolStrip1_ItemClicked once replaced. This step is skipped on the first
                // assignment, while the field is still null.
                if (_ToolStrip1 != null) {
                    _ToolStrip1.ItemClicked -= handler;
                }
                _ToolStrip1 = value;
                // Subscribes only when a non-null toolbar is assigned, so setting null leaves
                // nothing attached. Assigning the same toolbar twice removes and re-adds the
                // handler, leaving exactly one subscription.
                if (_ToolStrip1 != null) {
                    _ToolStrip1.ItemClicked += handler;
                }
            }
        }

        /// <summary>
        /// Toolbar Open button. The setter routes Click to Open_Click, which requires OK from the
        /// dialog and reports read errors in a message box.
        /// </summary>
        private System.Windows.Forms.ToolStripButton _Open;
        internal virtual System.Windows.Forms.ToolStripButton Open {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get { return _Open; }
            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set {
                var handler = new System.EventHandler(Open_Click);
                if (_Open != null) {
                    _Open.Click -= handler;
                }
                _Open = value;
                if (_Open != null) {
                    _Open.Click += handler;
                }
            }
        }

        /// <summary>
        /// Toolbar button shown as "Save As". Click goes to Save_Click, which asks for a file name
        /// each time rather than remembering the last one.
        /// </summary>
        private System.Windows.Forms.ToolStripButton _Save;
        internal virtual System.Windows.Forms.ToolStripButton Save {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get { return _Save; }
            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set {
                var handler = new System.EventHandler(Save_Click);
                if (_Save != null) {
                    _Save.Click -= handler;
                }
                _Save = value;
                if (_Save != null) {
                    _Save.Click += handler;
                }
            }
        }

        /// <summary>
        /// Toolbar "View HTML" button. Click goes to ToolStripButton3_Click, which sends the
        /// current text to the preview.
        /// </summary>
        private System.Windows.Forms.ToolStripButton _ToolStripButton3;
        internal virtual System.Windows.Forms.ToolStripButton ToolStripButton3 {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get { return _ToolStripButton3; }
            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set {
                var handler = new System.EventHandler(ToolStripButton3_Click);
                if (_ToolStripButton3 != null) {
                    _ToolStripButton3.Click -= handler;
                }
                _ToolStripButton3 = value;
                if (_ToolStripButton3 != null) {
                    _ToolStripButton3.Click += handler;
                }
            }
        }

        /// <summary>
        /// Editing surface that holds the whole document. It has no handler, so its setter only
        /// stores the field. It is added to Controls before ToolStrip1, which lets the toolbar dock
        /// at the top first and the fill-docked text box take the remaining 463 pixels. Reversing
        /// the Add order would let the text box cover the toolbar.
        /// </summary>
        private System.Windows.Forms.TextBox _TextBox1;
        internal virtual System.Windows.Forms.TextBox TextBox1 {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get { return _TextBox1; }
            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _TextBox1 = value;
            }
        }

        private System.Windows.Forms.ToolStripSeparator _ToolStripSeparator1;
        internal virtual System.Windows.Forms.ToolStripSeparator ToolStripSeparator1 {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get { return _ToolStripSeparator1; }
            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _ToolStripSeparator1 = value;
            }
        }

        /// <summary>
        /// Classic menu bar assigned to the form's Menu property. Its top-level items are ordered
        /// by their Index values 0 to 5.
        /// </summary>
        private System.Windows.Forms.MainMenu _MainMenu1;
        internal virtual System.Windows.Forms.MainMenu MainMenu1 {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get { return _MainMenu1; }
            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _MainMenu1 = value;
            }
        }

        /// <summary>
        /// Top-level File menu. It only hosts New Project, Open, Save As, a separator and Exit, so
        /// it has no handler of its own.
        /// </summary>
        private System.Windows.Forms.MenuItem _MenuItem1;
        internal virtual System.Windows.Forms.MenuItem MenuItem1 {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get { return _MenuItem1; }
            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _MenuItem1 = value;
            }
        }

        /// <summary>
        /// File &gt; Open. Click goes to MenuItem2_Click, which behaves like the Open toolbar
        /// button.
        /// </summary>
        private System.Windows.Forms.MenuItem _MenuItem2;
        internal virtual System.Windows.Forms.MenuItem MenuItem2 {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get { return _MenuItem2; }
            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set {
                var handler = new System.EventHandler(MenuItem2_Click);
                if (_MenuItem2 != null) {
                    _MenuItem2.Click -= handler;
                }
                _MenuItem2 = value;
                if (_MenuItem2 != null) {
                    _MenuItem2.Click += handler;
                }
            }
        }

        /// <summary>
        /// File &gt; Save As. Click goes to MenuItem4_Click, whose body matches Save_Click.
        /// </summary>
        private System.Windows.Forms.MenuItem _MenuItem4;
        internal virtual System.Windows.Forms.MenuItem MenuItem4 {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get { return _MenuItem4; }
            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set {
                var handler = new System.EventHandler(MenuItem4_Click);
                if (_MenuItem4 != null) {
                    _MenuItem4.Click -= handler;
                }
                _MenuItem4 = value;
                if (_MenuItem4 != null) {
                    _MenuItem4.Click += handler;
                }
            }
        }

        /// <summary>
        /// The text "-" turns this MenuItem into a separator line, so it carries no handler.
        /// MenuItem17, MenuItem21, MenuItem26 and MenuItem12 are separators in the same way.
        /// </summary>
        private System.Windows.Forms.MenuItem _MenuItem5;
        internal virtual System.Windows.Forms.MenuItem MenuItem5 {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get { return _MenuItem5; }
            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _MenuItem5 = value;
            }
        }

        /// <summary>
        /// File &gt; Exit. MenuItem6_Click closes the form.
        /// </summary>
        private System.Windows.Forms.MenuItem _MenuItem6;
        internal virtual System.Windows.Forms.MenuItem MenuItem6 {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get { return _MenuItem6; }
            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set {
                var handler = new System.EventHandler(MenuItem6_Click);
                if (_MenuItem6 != null) {
                    _MenuItem6.Click -= handler;
                }
                _MenuItem6 = value;
                if (_MenuItem6 != null) {
                    _MenuItem6.Click += handler;
                }
            }
        }

        /// <summary>
        /// File &gt; New Project. MenuItem7_Click shows Form4 and leaves TextBox1 untouched.
        /// </summary>
        private System.Windows.Forms.MenuItem _MenuItem7;
        internal virtual System.Windows.Forms.MenuItem MenuItem7 {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get { return _MenuItem7; }
            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set {
                var handler = new System.EventHandler(MenuItem7_Click);
                if (_MenuItem7 != null) {
                    _MenuItem7.Click -= handler;
                }
                _MenuItem7 = value;
                if (_MenuItem7 != null) {
                    _MenuItem7.Click += handler;
                }
            }
        }

        /// <summary>
        /// Edit menu header holding Undo, Cut, Copy, Paste and Select All, split by two separators.
        /// </summary>
        private System.Windows.Forms.MenuItem _MenuItem3;
        internal virtual System.Windows.Forms.MenuItem MenuItem3 {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get { return _MenuItem3; }
            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _MenuItem3 = value;
            }
        }

        /// <summary>
        /// Insert menu header. Its own Click goes to MenuItem8_Click, while HTML Tag &gt; HTML,
        /// Library and Custom Tag carry their own handlers.
        /// </summary>
        private System.Windows.Forms.MenuItem _MenuItem8;
        internal virtual System.Windows.Forms.MenuItem MenuItem8 {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get { return _MenuItem8; }
            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set {
                var handler = new System.EventHandler(MenuItem8_Click);
                if (_MenuItem8 != null) {
                    _MenuItem8.Click -= handler;
                }
                _MenuItem8 = value;
                if (_MenuItem8 != null) {
                    _MenuItem8.Click += handler;
                }
            }
        }

        /// <summary>
        /// View menu header with a single View HTML item.
        /// </summary>
        private System.Windows.Forms.MenuItem _MenuItem9;
        internal virtual System.Windows.Forms.MenuItem MenuItem9 {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get { return _MenuItem9; }
            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _MenuItem9 = value;
            }
        }

        /// <summary>
        /// Help menu header holding Help, a separator, Check For Updates and About.
        /// </summary>
        private System.Windows.Forms.MenuItem _MenuItem10;
        internal virtual System.Windows.Forms.MenuItem MenuItem10 {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get { return _MenuItem10; }
            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _MenuItem10 = value;
            }
        }

        /// <summary>
        /// Help &gt; Help. MenuItem11_Click starts help.html.
        /// </summary>
        private System.Windows.Forms.MenuItem _MenuItem11;
        internal virtual System.Windows.Forms.MenuItem MenuItem11 {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get { return _MenuItem11; }
            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set {
                var handler = new System.EventHandler(MenuItem11_Click);
                if (_MenuItem11 != null) {
                    _MenuItem11.Click -= handler;
                }
                _MenuItem11 = value;
                if (_MenuItem11 != null) {
                    _MenuItem11.Click += handler;
                }
            }
        }

        private System.Windows.Forms.MenuItem _MenuItem12;
        internal virtual System.Windows.Forms.MenuItem MenuItem12 {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get { return _MenuItem12; }
            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _MenuItem12 = value;
            }
        }

        /// <summary>
        /// Help &gt; Check For Updates. MenuItem13_Click starts Updater.exe.
        /// </summary>
        private System.Windows.Forms.MenuItem _MenuItem13;
        internal virtual System.Windows.Forms.MenuItem MenuItem13 {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get { return _MenuItem13; }
            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set {
                var handler = new System.EventHandler(MenuItem13_Click);
                if (_MenuItem13 != null) {
                    _MenuItem13.Click -= handler;
                }
                _MenuItem13 = value;
                if (_MenuItem13 != null) {
                    _MenuItem13.Click += handler;
                }
            }
        }

        /// <summary>
        /// Help &gt; About. MenuItem14_Click shows Form3.
        /// </summary>
        private System.Windows.Forms.MenuItem _MenuItem14;
        internal virtual System.Windows.Forms.MenuItem MenuItem14 {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get { return _MenuItem14; }
            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set {
                var handler = new System.EventHandler(MenuItem14_Click);
                if (_MenuItem14 != null) {
                    _MenuItem14.Click -= handler;
                }
                _MenuItem14 = value;
                if (_MenuItem14 != null) {
                    _MenuItem14.Click += handler;
                }
            }
        }

        /// <summary>
        /// Edit &gt; Undo. It calls the same TextBox1.Undo as the toolbar Undo button.
        /// </summary>
        private System.Windows.Forms.MenuItem _MenuItem15;
        internal virtual System.Windows.Forms.MenuItem MenuItem15 {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get { return _MenuItem15; }
            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set {
                var handler = new System.EventHandler(MenuItem15_Click);
                if (_MenuItem15 != null) {
                    _MenuItem15.Click -= handler;
                }
                _MenuItem15 = value;
                if (_MenuItem15 != null) {
                    _MenuItem15.Click += handler;
                }
            }
        }

        private System.Windows.Forms.MenuItem _MenuItem17;
        internal virtual System.Windows.Forms.MenuItem MenuItem17 {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get { return _MenuItem17; }
            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _MenuItem17 = value;
            }
        }

        /// <summary>
        /// Edit &gt; Cut. It acts on TextBox1's current selection.
        /// </summary>
        private System.Windows.Forms.MenuItem _MenuItem18;
        internal virtual System.Windows.Forms.MenuItem MenuItem18 {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get { return _MenuItem18; }
            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set {
                var handler = new System.EventHandler(MenuItem18_Click);
                if (_MenuItem18 != null) {
                    _MenuItem18.Click -= handler;
                }
                _MenuItem18 = value;
                if (_MenuItem18 != null) {
                    _MenuItem18.Click += handler;
                }
            }
        }

        /// <summary>
        /// Edit &gt; Copy. It copies TextBox1's current selection.
        /// </summary>
        private System.Windows.Forms.MenuItem _MenuItem19;
        internal virtual System.Windows.Forms.MenuItem MenuItem19 {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get { return _MenuItem19; }
            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set {
                var handler = new System.EventHandler(MenuItem19_Click);
                if (_MenuItem19 != null) {
                    _MenuItem19.Click -= handler;
                }
                _MenuItem19 = value;
                if (_MenuItem19 != null) {
                    _MenuItem19.Click += handler;
                }
            }
        }

        /// <summary>
        /// Edit &gt; Paste. It inserts clipboard text into TextBox1.
        /// </summary>
        private System.Windows.Forms.MenuItem _MenuItem20;
        internal virtual System.Windows.Forms.MenuItem MenuItem20 {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get { return _MenuItem20; }
            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set {
                var handler = new System.EventHandler(MenuItem20_Click);
                if (_MenuItem20 != null) {
                    _MenuItem20.Click -= handler;
                }
                _MenuItem20 = value;
                if (_MenuItem20 != null) {
                    _MenuItem20.Click += handler;
                }
            }
        }

        private System.Windows.Forms.MenuItem _MenuItem21;
        internal virtual System.Windows.Forms.MenuItem MenuItem21 {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get { return _MenuItem21; }
            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _MenuItem21 = value;
            }
        }

        /// <summary>
        /// Edit &gt; Select All. It selects the entire document.
        /// </summary>
        private System.Windows.Forms.MenuItem _MenuItem22;
        internal virtual System.Windows.Forms.MenuItem MenuItem22 {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get { return _MenuItem22; }
            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set {
                var handler = new System.EventHandler(MenuItem22_Click);
                if (_MenuItem22 != null) {
                    _MenuItem22.Click -= handler;
                }
                _MenuItem22 = value;
                if (_MenuItem22 != null) {
                    _MenuItem22.Click += handler;
                }
            }
        }

        /// <summary>
        /// Insert &gt; HTML Tag. It is only a submenu holding the HTML item, so it needs no
        /// handler.
        /// </summary>
        private System.Windows.Forms.MenuItem _MenuItem16;
        internal virtual System.Windows.Forms.MenuItem MenuItem16 {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get { return _MenuItem16; }
            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _MenuItem16 = value;
            }
        }

        /// <summary>
        /// Insert &gt; HTML Tag &gt; HTML. MenuItem23_Click appends an opening tag to the text.
        /// </summary>
        private System.Windows.Forms.MenuItem _MenuItem23;
        internal virtual System.Windows.Forms.MenuItem MenuItem23 {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get { return _MenuItem23; }
            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set {
                var handler = new System.EventHandler(MenuItem23_Click);
                if (_MenuItem23 != null) {
                    _MenuItem23.Click -= handler;
                }
                _MenuItem23 = value;
                if (_MenuItem23 != null) {
                    _MenuItem23.Click += handler;
                }
            }
        }

        /// <summary>
        /// View &gt; View HTML. It uses the same preview path as the toolbar button.
        /// </summary>
        private System.Windows.Forms.MenuItem _MenuItem24;
        internal virtual System.Windows.Forms.MenuItem MenuItem24 {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get { return _MenuItem24; }
            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set {
                var handler = new System.EventHandler(MenuItem24_Click);
                if (_MenuItem24 != null) {
                    _MenuItem24.Click -= handler;
                }
                _MenuItem24 = value;
                if (_MenuItem24 != null) {
                    _MenuItem24.Click += handler;
                }
            }
        }

        /// <summary>
        /// Top-level Font item with no submenu, so its own Click opens the font dialog through
        /// MenuItem25_Click.
        /// </summary>
        private System.Windows.Forms.MenuItem _MenuItem25;
        internal virtual System.Windows.Forms.MenuItem MenuItem25 {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get { return _MenuItem25; }
            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set {
                var handler = new System.EventHandler(MenuItem25_Click);
                if (_MenuItem25 != null) {
                    _MenuItem25.Click -= handler;
                }
                _MenuItem25 = value;
                if (_MenuItem25 != null) {
                    _MenuItem25.Click += handler;
                }
            }
        }

        /// <summary>
        /// Toolbar Undo button. Click goes to ToolStripButton1_Click.
        /// </summary>
        private System.Windows.Forms.ToolStripButton _ToolStripButton1;
        internal virtual System.Windows.Forms.ToolStripButton ToolStripButton1 {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get { return _ToolStripButton1; }
            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set {
                var handler = new System.EventHandler(ToolStripButton1_Click);
                if (_ToolStripButton1 != null) {
                    _ToolStripButton1.Click -= handler;
                }
                _ToolStripButton1 = value;
                if (_ToolStripButton1 != null) {
                    _ToolStripButton1.Click += handler;
                }
            }
        }

        private System.Windows.Forms.MenuItem _MenuItem26;
        internal virtual System.Windows.Forms.MenuItem MenuItem26 {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get { return _MenuItem26; }
            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _MenuItem26 = value;
            }
        }

        /// <summary>
        /// Insert &gt; Library. MenuItem27_Click only shows a message box.
        /// </summary>
        private System.Windows.Forms.MenuItem _MenuItem27;
        internal virtual System.Windows.Forms.MenuItem MenuItem27 {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get { return _MenuItem27; }
            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set {
                var handler = new System.EventHandler(MenuItem27_Click);
                if (_MenuItem27 != null) {
                    _MenuItem27.Click -= handler;
                }
                _MenuItem27 = value;
                if (_MenuItem27 != null) {
                    _MenuItem27.Click += handler;
                }
            }
        }

        /// <summary>
        /// Insert &gt; Custom Tag. MenuItem28_Click shows Form7.
        /// </summary>
        private System.Windows.Forms.MenuItem _MenuItem28;
        internal virtual System.Windows.Forms.MenuItem MenuItem28 {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get { return _MenuItem28; }
            [global::System.Diagnostics.DebuggerNonUserCode(), global::System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
            set {
                var handler = new System.EventHandler(MenuItem28_Click);
                if (_MenuItem28 != null) {
                    _MenuItem28.Click -= handler;
                }
                _MenuItem28 = value;
                if (_MenuItem28 != null) {
                    _MenuItem28.Click += handler;
                }
            }
        }

        /// <summary>
        /// Shows the preview window, then loads the current text into its WebBrowser1. Setting
        /// DocumentText renders the string itself rather than a file, so the preview includes edits
        /// that have not been saved.
        /// </summary>
        private void DToolStripMenuItem_Click(object sender, EventArgs e) {
            My.MyProject.Forms.Form2.Show();
            My.MyProject.Forms.Form2.WebBrowser1.DocumentText = TextBox1.Text;
        }

        /// <summary>
        /// Closes this form, which raises FormClosing and then disposes the modeless form.
        /// </summary>
        private void ExitToolStripMenuItem_Click(object sender, EventArgs e) {
            Close();
        }

        /// <summary>
        /// Saves after replacing the shared dialog's filter. The write is gated only by a non-empty
        /// FileName, whichever button closed the dialog. PrintLine appends a line terminator, so
        /// the file ends with one more CRLF than the text box shows.
        /// </summary>
        private void JToolStripMenuItem_Click(object sender, EventArgs e) {
            SaveFileDialog1.Filter = "HTML File (*.html) |*.html|HTM File (*.htm) |*.htm";
            SaveFileDialog1.ShowDialog();
            if (SaveFileDialog1.FileName != "") {
                // OpenMode.Output creates the file or truncates an existing one. File number 1
                // must not already be open, or FileOpen throws.
                FileSystem.FileOpen(1, SaveFileDialog1.FileName, OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1);
                FileSystem.PrintLine(1, TextBox1.Text);
                FileSystem.FileClose(1);
            }
        }

        /// <summary>
        /// Loads a file the same way as Open_Click, but tests only for a non-empty FileName rather
        /// than the dialog result. The empty catch discards any read error, leaving TextBox1 as it
        /// was.
        /// </summary>
        private void ToolStripMenuItem1_Click(object sender, EventArgs e) {
            string Str = "";
            OpenFileDialog1.ShowDialog();
            if (OpenFileDialog1.FileName != "") {
                try {
                    FileSystem.FileOpen(1, OpenFileDialog1.FileName, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1);
                    while (FileSystem.EOF(1) == false) {
                        string NewLine = FileSystem.LineInput(1);
                        // LineInput strips each line's terminator, so "\r\n" is added back here. A
                        // file holding the lines "a" and "b", with or without a final newline,
                        // becomes "a\r\nb\r\n". An empty file reaches EOF at once and yields "".
                        Str = Str + NewLine + "\r\n";
                    }
                    // Assigned only after the loop finishes, so a failure partway through never
                    // puts partial text in the box.
                    TextBox1.Text = Str;
                } catch (Exception) {
                } finally {
                    // Closing in finally releases file number 1 after an error too, so the next
                    // open or save can use that number again.
                    FileSystem.FileClose(1);
                }
            }
        }

        /// <summary>
        /// Reads the chosen file only when the user confirmed with OK and a name is set. The whole
        /// text box is then replaced by the file's contents.
        /// </summary>
        private void Open_Click(object sender, EventArgs e) {
            string Str = "";
            DialogResult result = OpenFileDialog1.ShowDialog();
            if (result == DialogResult.OK && OpenFileDialog1.FileName != "") {
                try {
                    FileSystem.FileOpen(1, OpenFileDialog1.FileName, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1);
                    while (FileSystem.EOF(1) == false) {
                        string NewLine = FileSystem.LineInput(1);
                        Str = Str + NewLine + "\r\n";
                    }
                    TextBox1.Text = Str;
                } catch (Exception ex) {
                    // Shows the exception message and keeps the current text, since TextBox1 is
                    // only assigned after a complete read.
                    Interaction.MsgBox("The file could not be opened: " + ex.Message, MsgBoxStyle.OkOnly, null);
                } finally {
                    // Releases file number 1 whether or not the read succeeded.
                    FileSystem.FileClose(1);
                }
            }
        }

        /// <summary>
        /// Writes the text only after OK with a non-empty name. Print, unlike PrintLine, adds no
        /// terminator, so the file matches the text box exactly. Opening it again adds a trailing
        /// CRLF through the reader's line loop, e.g. "a" saved comes back as "a\r\n".
        /// </summary>
        private void Save_Click(object sender, EventArgs e) {
            DialogResult result = SaveFileDialog1.ShowDialog();
            if (result == DialogResult.OK && SaveFileDialog1.FileName != "") {
                // Output mode truncates an existing file, so the dialog's overwrite prompt, on by
                // default for SaveFileDialog, is the only confirmation before contents are
                // replaced.
                FileSystem.FileOpen(1, SaveFileDialog1.FileName, OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1);
                FileSystem.Print(1, TextBox1.Text);
                FileSystem.FileClose(1);
            }
        }

        /// <summary>
        /// Preview from the toolbar. It shows Form2 first and then pushes the current text into its
        /// browser.
        /// </summary>
        private void ToolStripButton3_Click(object sender, EventArgs e) {
            My.MyProject.Forms.Form2.Show();
            My.MyProject.Forms.Form2.WebBrowser1.DocumentText = TextBox1.Text;
        }

        private void NewToolStripMenuItem_Click(object sender, EventArgs e) {
        }

        /// <summary>
        /// Same steps as ToolStripMenuItem1_Click. Any non-empty FileName triggers a read, read
        /// errors are discarded, and the text is replaced only after a complete read.
        /// </summary>
        private void OpenToolStripMenuItem_Click(object sender, EventArgs e) {
            string Str = "";
            OpenFileDialog1.ShowDialog();
            if (OpenFileDialog1.FileName != "") {
                try {
                    FileSystem.FileOpen(1, OpenFileDialog1.FileName, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1);
                    while (FileSystem.EOF(1) == false) {
                        string NewLine = FileSystem.LineInput(1);
                        Str = Str + NewLine + "\r\n";
                    }
                    TextBox1.Text = Str;
                } catch (Exception) {
                } finally {
                    FileSystem.FileClose(1);
                }
            }
        }

        /// <summary>
        /// Closes this form, which disposes it.
        /// </summary>
        private void ExitToolStripMenuItem_Click_1(object sender, EventArgs e) {
            Close();
        }

        /// <summary>
        /// Applies whatever Font the dialog holds when it closes, whether OK or Cancel was chosen.
        /// Any exception from the dialog is discarded, and the editor font then stays as it was.
        /// </summary>
        private void FontToolStripMenuItem_Click(object sender, EventArgs e) {
            var fontDialog = new FontDialog();
            try {
                fontDialog.ShowDialog();
                TextBox1.Font = fontDialog.Font;
            } catch (Exception) {
            }
        }

        /// <summary>
        /// Same as Open_Click: it requires OK, reports read errors in a message box, and replaces
        /// the text only after a full read.
        /// </summary>
        private void MenuItem2_Click(object sender, EventArgs e) {
            string Str = "";
            DialogResult result = OpenFileDialog1.ShowDialog();
            if (result == DialogResult.OK && OpenFileDialog1.FileName != "") {
                try {
                    FileSystem.FileOpen(1, OpenFileDialog1.FileName, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1);
                    while (FileSystem.EOF(1) == false) {
                        string NewLine = FileSystem.LineInput(1);
                        Str = Str + NewLine + "\r\n";
                    }
                    TextBox1.Text = Str;
                } catch (Exception ex) {
                    Interaction.MsgBox("The file could not be opened: " + ex.Message, MsgBoxStyle.OkOnly, null);
                } finally {
                    FileSystem.FileClose(1);
                }
            }
        }

        private void SaveAsToolStripMenuItem_Click(object sender, EventArgs e) {
        }

        /// <summary>
        /// Same as Save_Click. It writes the text without a trailing terminator into a truncated or
        /// new file.
        /// </summary>
        private void MenuItem4_Click(object sender, EventArgs e) {
            DialogResult result = SaveFileDialog1.ShowDialog();
            if (result == DialogResult.OK && SaveFileDialog1.FileName != "") {
                FileSystem.FileOpen(1, SaveFileDialog1.FileName, OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1);
                FileSystem.Print(1, TextBox1.Text);
                FileSystem.FileClose(1);
            }
        }

        /// <summary>
        /// Closes this form.
        /// </summary>
        private void MenuItem6_Click(object sender, EventArgs e) {
            Close();
        }

        /// <summary>
        /// Shows Form3 modelessly. Show returns at once and Form1 stays usable.
        /// </summary>
        private void MenuItem14_Click(object sender, EventArgs e) {
            My.MyProject.Forms.Form3.Show();
        }

        /// <summary>
        /// A TextBox keeps a single level of undo, so choosing Undo twice in a row restores the
        /// edit that was just undone.
        /// </summary>
        private void MenuItem15_Click(object sender, EventArgs e) {
            TextBox1.Undo();
        }

        private void MenuItem16_Click(object sender, EventArgs e) {
        }

        /// <summary>
        /// Cut and Copy go through the system clipboard and act only on the selection. With nothing
        /// selected, they leave the clipboard unchanged.
        /// </summary>
        private void MenuItem18_Click(object sender, EventArgs e) {
            TextBox1.Cut();
        }

        private void MenuItem19_Click(object sender, EventArgs e) {
            TextBox1.Copy();
        }

        /// <summary>
        /// Inserts the clipboard's text at the caret, replacing any selected text.
        /// </summary>
        private void MenuItem20_Click(object sender, EventArgs e) {
            TextBox1.Paste();
        }

        /// <summary>
        /// Selects the whole document, e.g. so a following Copy or Cut takes all of it.
        /// </summary>
        private void MenuItem22_Click(object sender, EventArgs e) {
            TextBox1.SelectAll();
        }

        private void ToolStrip1_ItemClicked(object sender, ToolStripItemClickedEventArgs e) {
        }

        /// <summary>
        /// Preview from the View menu. It takes the same steps as the toolbar button: show Form2,
        /// then set its DocumentText.
        /// </summary>
        private void MenuItem24_Click(object sender, EventArgs e) {
            My.MyProject.Forms.Form2.Show();
            My.MyProject.Forms.Form2.WebBrowser1.DocumentText = TextBox1.Text;
        }

        /// <summary>
        /// Starts Updater.exe by a relative name, so where it is found depends on the process's
        /// current directory and the system's search rules.
        /// </summary>
        private void MenuItem13_Click(object sender, EventArgs e) {
            System.Diagnostics.Process.Start("Updater.exe");
        }

        /// <summary>
        /// Same body as FontToolStripMenuItem_Click. The dialog's Font is applied whether the user
        /// pressed OK or Cancel.
        /// </summary>
        private void MenuItem26_Click(object sender, EventArgs e) {
            var fontDialog = new FontDialog();
            try {
                fontDialog.ShowDialog();
                TextBox1.Font = fontDialog.Font;
            } catch (Exception) {
            }
        }

        private void VScrollBar1_Scroll(object sender, ScrollEventArgs e) {
        }

        /// <summary>
        /// Toolbar Undo. It calls the same single-level TextBox1.Undo as Edit &gt; Undo.
        /// </summary>
        private void ToolStripButton1_Click(object sender, EventArgs e) {
            TextBox1.Undo();
        }

        private void ToolStripButton2_Click_1(object sender, EventArgs e) {
        }

        /// <summary>
        /// Starts help.html through Process.Start by a relative name, resolved against the
        /// process's current directory.
        /// </summary>
        private void MenuItem11_Click(object sender, EventArgs e) {
            System.Diagnostics.Process.Start("help.html");
        }

        /// <summary>
        /// Unlike the other font handlers, this applies the chosen font only when the dialog
        /// returns OK, so Cancel keeps the current editor font.
        /// </summary>
        private void MenuItem25_Click(object sender, EventArgs e) {
            var fontDialog = new FontDialog();
            try {
                if (fontDialog.ShowDialog() == DialogResult.OK)
                    TextBox1.Font = fontDialog.Font;
            } catch (Exception) {
            }
        }

        /// <summary>
        /// Shows Form4. Form1's text is neither cleared nor passed on.
        /// </summary>
        private void MenuItem7_Click(object sender, EventArgs e) {
            My.MyProject.Forms.Form4.Show();
        }

        /// <summary>
        /// Appends "&lt;html&gt;" to the end of the text, wherever the caret is. For example, "abc"
        /// becomes "abc&lt;html&gt;".
        /// </summary>
        private void MenuItem23_Click(object sender, EventArgs e) {
            TextBox1.Text = TextBox1.Text + "<html>";
        }

        private void MenuItem8_Click(object sender, EventArgs e) {
        }

        /// <summary>
        /// Sets the editor font to the form's font family at FontHeight + 6. FontHeight is in
        /// pixels, but this Font constructor takes points, so a 13-pixel form font gives a 19-point
        /// editor font.
        /// </summary>
        private void Form1_Load(object sender, EventArgs e) {
            TextBox1.Font = new System.Drawing.Font(this.Font.FontFamily, this.FontHeight + 6, System.Drawing.FontStyle.Regular);
        }
        /// <summary>
        /// Only informs the user through a message box. TextBox1 is not changed.
        /// </summary>
        private void MenuItem27_Click(object sender, EventArgs e) {
            Interaction.MsgBox("Sorry the HTML tag Library is not added yet, We will try to add it in the up comming updates.", MsgBoxStyle.OkOnly, null);
        }

        /// <summary>
        /// Shows Form7 modelessly. Form1's text is not passed to it.
        /// </summary>
        private void MenuItem28_Click(object sender, EventArgs e) {
            My.MyProject.Forms.Form7.Show();
        }
    }
}
