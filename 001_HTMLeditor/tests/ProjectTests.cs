/*
 * Checks the project manager that the editor's MenuItem7 opens, and the editor commands that start
 * outside things: the help page and the updater. Template and help files are found by relative
 * path, so these tests run in a folder that holds them. Process checks read Linux's /proc to find
 * the updater's command line.
 */
using System;
using System.ComponentModel;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using Xunit;

namespace HTML_editor.Tests
{
    public class ProjectTests : EditorTest
    {
        [Fact]
        public void NewProjectPutsTheChosenTemplateIntoTheEditor()
        {
            // Each radio button is paired with the template file whose exact text it should load.
            var choices = new (Func<Form4, RadioButton> choice, string template)[]
            {
                (project => project.RadioButton3, "easyhtml.txt"),
                (project => project.RadioButton2, "normalhtml.txt"),
                (project => project.RadioButton4, "hardhtml.txt"),
            };
            foreach (var (choice, template) in choices)
            {
                // MenuItem7 returns at once, so the project manager opens without blocking and its
                // controls can be set here.
                Editor.MenuItem7.PerformClick();
                choice(My.MyProject.Forms.Form4).Checked = true;
                My.MyProject.Forms.Form4.Button1.PerformClick();
                // Button1 replaces the editor's text instead of appending, or later rounds would
                // fail.
                Assert.Equal(File.ReadAllText(template), Editor.TextBox1.Text);
            }
            // All three templates differ, so a button that loaded the wrong one would be caught.
            Assert.Equal(3, choices.Select(c => File.ReadAllText(c.template)).Distinct().Count());

            Editor.MenuItem7.PerformClick();
            // Pressing the button straight after reopening leaves the editor empty, replacing the
            // last template.
            My.MyProject.Forms.Form4.Button1.PerformClick();
            Assert.Equal("", Editor.TextBox1.Text);
        }

        [Fact]
        public void ProjectManagersExitClosesIt()
        {
            Editor.MenuItem7.PerformClick();
            var project = My.MyProject.Forms.Form4;
            project.MenuItem3.PerformClick();
            Assert.True(project.IsDisposed);
            // Exiting the project manager leaves the editor's text untouched.
            Assert.Equal("", Editor.TextBox1.Text);
        }

        // Mono's shell-open of a document never reaches the desktop's opener here: it throws
        // "Access denied" when the file is found, "Cannot find the specified file" when it is not.
        [Fact]
        public void HelpOpensHelpHtmlFromTheEditorsFolder()
        {
            // The file must exist so that the error below means it was found.
            Assert.True(File.Exists("help.html"));
            Editor.MenuItem7.PerformClick();
            var project = My.MyProject.Forms.Form4;
            // These are three routes to the same help page: the editor's menu and the project
            // manager's button and menu.
            foreach (var help in new Action[] { Editor.MenuItem11.PerformClick, project.Button2.PerformClick, project.MenuItem5.PerformClick })
            {
                // The Win32Exception comes out of PerformClick, so no handler catches it.
                Assert.Equal("Access denied", Assert.Throws<Win32Exception>(help).Message);
            }
        }

        [Fact]
        public void CheckForUpdatesStartsTheUpdater()
        {
            // Existing process ids are recorded so that only a newly started process can match.
            var before = Process.GetProcesses().Select(process => process.Id).ToList();
            Editor.MenuItem13.PerformClick();
            Process updater = null;
            // Polls up to 50 times, 100 ms apart, about five seconds, because the updater starts
            // on its own.
            for (var tries = 0; updater == null && tries < 50; tries++)
            {
                System.Threading.Thread.Sleep(100);
                updater = Process.GetProcesses().FirstOrDefault(process => !before.Contains(process.Id) && CommandLine(process).Contains("Updater.exe"));
            }
            Assert.NotNull(updater);
            // Killed so it does not outlive the test.
            updater.Kill();
        }

        private static string CommandLine(Process process)
        {
            try
            {
                // The cmdline file separates arguments with NUL bytes, and Contains still finds
                // the name inside them.
                return File.ReadAllText("/proc/" + process.Id + "/cmdline");
            }
            catch (IOException)
            {
                // A process that ends between listing and reading has no file, and an empty string
                // never matches.
                return "";
            }
        }
    }
}
