/*
 * Checks the editor's secondary windows: the preview, both About boxes and the custom tag dialog.
 * Each opens without blocking, so its controls are read right after the click. The preview and
 * custom tag tests also show that My.Forms gives a new window when the old one was closed.
 */
using Xunit;

namespace HTML_editor.Tests
{
    public class WindowsTests : EditorTest
    {
        // Mono's WebBrowser has no HTML engine here: the text it is handed can't be read back.
        [Fact]
        public void ViewHtmlShowsThePreviewAndOpensAgainAfterItWasClosed()
        {
            Editor.TextBox1.Text = "<p>hi</p>";
            // ToolStripButton3 and MenuItem24 both show the preview.
            Editor.ToolStripButton3.PerformClick();
            var preview = My.MyProject.Forms.Form2;
            Assert.True(preview.Visible);

            // Closing disposes the preview, so the next read of Form2 builds a new one.
            preview.Close();
            Editor.MenuItem24.PerformClick();
            Assert.NotSame(preview, My.MyProject.Forms.Form2);
            Assert.True(My.MyProject.Forms.Form2.Visible);
        }

        [Fact]
        public void AboutShowsTheEditorsNameAndVersion()
        {
            Editor.MenuItem14.PerformClick();
            var about = My.MyProject.Forms.Form3;
            Assert.True(about.Visible);
            Assert.Equal("HTML Editor+", about.Label1.Text);
            Assert.Contains("2.1.0", about.Label2.Text);
            // OK closes the About box, and closing disposes it.
            about.Button1.PerformClick();
            Assert.True(about.IsDisposed);
        }

        [Fact]
        public void ProjectManagersAboutShowsItsNameAndVersion()
        {
            Editor.MenuItem7.PerformClick();
            // The project manager's own MenuItem7 opens its About box.
            My.MyProject.Forms.Form4.MenuItem7.PerformClick();
            var about = My.MyProject.Forms.Form6;
            Assert.True(about.Visible);
            Assert.Equal("Project Manager 2.5", about.Label1.Text);
        }

        [Fact]
        public void CustomTagAddsTheTypedTagAndOpensAgainAfterItWasClosed()
        {
            Editor.TextBox1.Text = "x";
            Editor.MenuItem28.PerformClick();
            var first = My.MyProject.Forms.Form7;
            first.TextBox1.Text = "p";
            // The button appends the tag and closes the dialog.
            first.Button1.PerformClick();
            Assert.True(first.IsDisposed);

            // The second open gets a new dialog with an empty box, because My.Forms replaces the
            // disposed one.
            Editor.MenuItem28.PerformClick();
            Assert.True(My.MyProject.Forms.Form7.Visible);
            My.MyProject.Forms.Form7.TextBox1.Text = "table";
            My.MyProject.Forms.Form7.Button1.PerformClick();
            // Both tags follow "x" in the order they were added.
            Assert.Equal("x<p><table>", Editor.TextBox1.Text);
        }
    }
}
