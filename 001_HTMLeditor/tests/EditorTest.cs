using System;
using System.Linq;
using System.Windows.Forms;
using Xunit;

[assembly: CollectionBehavior(DisableTestParallelization = true)]

namespace HTML_editor.Tests
{
    // Each test starts on the editor's window as the program starts it, and closes every window after.
    public abstract class EditorTest : IDisposable
    {
        internal readonly Form1 Editor = My.MyProject.Forms.Form1;

        protected EditorTest()
        {
            Editor.Show();
        }

        public void Dispose()
        {
            foreach (var form in Application.OpenForms.Cast<Form>().ToList())
            {
                form.Close();
            }
        }
    }
}
