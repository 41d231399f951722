using System.Windows.Forms;
using Microsoft.VisualBasic.Devices;

namespace HTML_editor.My
{
    // The default instances that Visual Basic's My.Forms and My.Computer give: one form each,
    // made when first read and made anew when read after it was closed.
    internal static class MyProject
    {
        internal static readonly Computer Computer = new Computer();
        internal static readonly MyForms Forms = new MyForms();

        internal sealed class MyForms
        {
            private Form1 _Form1;
            private Form2 _Form2;
            private Form3 _Form3;
            private Form4 _Form4;
            private Form6 _Form6;
            private Form7 _Form7;

            internal Form1 Form1 { get { return Instance(ref _Form1); } }
            internal Form2 Form2 { get { return Instance(ref _Form2); } }
            internal Form3 Form3 { get { return Instance(ref _Form3); } }
            internal Form4 Form4 { get { return Instance(ref _Form4); } }
            internal Form6 Form6 { get { return Instance(ref _Form6); } }
            internal Form7 Form7 { get { return Instance(ref _Form7); } }

            private static T Instance<T>(ref T instance) where T : Form, new()
            {
                if (instance == null || instance.IsDisposed)
                {
                    instance = new T();
                }
                return instance;
            }
        }
    }
}
