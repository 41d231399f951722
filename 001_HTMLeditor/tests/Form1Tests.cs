/*
 * Drives the editor window by clicking its menu items and toolbar buttons in code, then checks the
 * text box, the files written and the dialogs shown. A click that opens a modal dialog does not
 * return until the dialog closes, so its answer is queued through Dialogs before the click.
 * Several tests press a toolbar button and its menu twin to show they act alike, and then Cancel
 * to show that nothing changes.
 */
using System.IO;
using Xunit;

namespace HTML_editor.Tests
{
    public class Form1Tests : EditorTest
    {
        [Fact]
        public void StartShowsTheEditorWithItsTextFontEnlarged()
        {
            Assert.Equal("HTML Editor+", Editor.Text);
            Assert.True(Editor.Visible);
            // The text box's point size is set from the form font's pixel line height plus 6, not
            // from its point size.
            Assert.Equal(Editor.Font.Height + 6, Editor.TextBox1.Font.Size);
        }

        [Fact]
        public void OpenPutsTheChosenFilesLinesInTheTextAndCancelLeavesIt()
        {
            var first = Path.GetTempFileName();
            var second = Path.GetTempFileName();
            File.WriteAllText(first, "<html>\n<body>");
            File.WriteAllText(second, "<p>");

            // ChooseFile is called before the click because the file dialog's own loop runs the
            // timer that fills it in.
            Dialogs.ChooseFile(first, "Open");
            Editor.Open.PerformClick();
            // The file's "\n" break becomes "\r\n", and a "\r\n" is added after the last line as
            // well.
            Assert.Equal("<html>\r\n<body>\r\n", Editor.TextBox1.Text);

            Dialogs.ChooseFile(second, "Open");
            Editor.MenuItem2.PerformClick();
            // A second open replaces the text rather than appending to it.
            Assert.Equal("<p>\r\n", Editor.TextBox1.Text);

            // Cancelling either open dialog leaves the text unchanged.
            Dialogs.Answer(dialog => Dialogs.Click(dialog, "Cancel"));
            Editor.Open.PerformClick();
            Dialogs.Answer(dialog => Dialogs.Click(dialog, "Cancel"));
            Editor.MenuItem2.PerformClick();
            Assert.Equal("<p>\r\n", Editor.TextBox1.Text);
        }

        [Fact]
        public void SaveAsWritesTheTextToTheChosenFileAndCancelWritesNothing()
        {
            // Uses a fresh empty folder so that the file count at the end counts only what this
            // test wrote.
            var folder = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName;
            Editor.TextBox1.Text = "<html></html>";

            Dialogs.ChooseFile(Path.Combine(folder, "toolbar.html"), "Save");
            Editor.Save.PerformClick();
            Dialogs.ChooseFile(Path.Combine(folder, "menu.html"), "Save");
            Editor.MenuItem4.PerformClick();
            // The text is written exactly, with no line break added.
            Assert.Equal("<html></html>", File.ReadAllText(Path.Combine(folder, "toolbar.html")));
            Assert.Equal("<html></html>", File.ReadAllText(Path.Combine(folder, "menu.html")));

            Dialogs.Answer(dialog => Dialogs.Click(dialog, "Cancel"));
            Editor.Save.PerformClick();
            Dialogs.Answer(dialog => Dialogs.Click(dialog, "Cancel"));
            Editor.MenuItem4.PerformClick();
            // Only the two chosen files exist, so a cancelled save creates nothing.
            Assert.Equal(2, Directory.GetFiles(folder).Length);
        }

        [Fact]
        public void EditMenuUndoesCutsCopiesPastesAndSelectsAll()
        {
            var text = Editor.TextBox1;
            text.Text = "<b>";
            // Selects all three characters of "<b>".
            Editor.MenuItem22.PerformClick();
            Assert.Equal(3, text.SelectionLength);

            // Copies, then pastes at the end, so the doubled text shows that the clipboard holds
            // "<b>".
            Editor.MenuItem19.PerformClick();
            text.Select(3, 0);
            Editor.MenuItem20.PerformClick();
            Assert.Equal("<b><b>", text.Text);

            // Undo removes the paste.
            Editor.MenuItem15.PerformClick();
            Assert.Equal("<b>", text.Text);
            Editor.MenuItem20.PerformClick();
            // A second paste followed by the toolbar button returns to "<b>", so that button
            // undoes like MenuItem15.
            Editor.ToolStripButton1.PerformClick();
            Assert.Equal("<b>", text.Text);

            text.SelectAll();
            // Cutting everything empties the box, and pasting brings back what was cut.
            Editor.MenuItem18.PerformClick();
            Assert.Equal("", text.Text);
            Editor.MenuItem20.PerformClick();
            Assert.Equal("<b>", text.Text);
        }

        [Fact]
        public void FontSetsTheChosenFontAndCancelKeepsTheOldOne()
        {
            // The enlarged font set when the editor starts.
            var enlarged = Editor.TextBox1.Font;
            Dialogs.Answer(dialog => Dialogs.Click(dialog, "Cancel"));
            Editor.MenuItem25.PerformClick();
            // Cancel does not even assign a new Font object.
            Assert.Same(enlarged, Editor.TextBox1.Font);

            Dialogs.Answer(dialog => Dialogs.Click(dialog, "OK"));
            Editor.MenuItem25.PerformClick();
            // Accepting the dialog's first choice still changes the size, so the dialog does not
            // start from the text box's font.
            Assert.NotEqual(enlarged.Size, Editor.TextBox1.Font.Size);
        }

        [Fact]
        public void InsertMenuAddsTheHtmlTagAndTellsThatTheLibraryIsMissing()
        {
            Editor.TextBox1.Text = "x";
            // MenuItem23 appends "<html>" after the existing text.
            Editor.MenuItem23.PerformClick();
            Assert.Equal("x<html>", Editor.TextBox1.Text);

            string message = null;
            Dialogs.Answer(dialog =>
            {
                message = Dialogs.MessageText(dialog);
                Dialogs.Click(dialog, "OK");
            });
            // The answer lambda fills message while the box is open, before PerformClick returns.
            Editor.MenuItem27.PerformClick();
            Assert.Contains("Library is not added yet", message);
        }

        [Fact]
        public void ExitClosesTheWindow()
        {
            // Closing the shown editor disposes it, so the next test gets a new editor from
            // My.Forms.
            Editor.MenuItem6.PerformClick();
            Assert.True(Editor.IsDisposed);
        }
    }
}
