using System;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;

namespace HTML_editor.Tests
{
    // Answers the modal dialog that the next call opens: a timer started before the call
    // ticks inside the dialog's own loop and hands the dialog's form to `answer`.
    internal static class Dialogs
    {
        internal static void Answer(Action<Form> answer)
        {
            var timer = new Timer { Interval = 100 };
            timer.Tick += (sender, e) =>
            {
                var dialog = Application.OpenForms.Cast<Form>().FirstOrDefault(form => form.Modal);
                if (dialog == null) return;
                timer.Dispose();
                answer(dialog);
            };
            timer.Start();
        }

        // A file dialog: the file name typed into its name box, then "Open" or "Save" pressed.
        internal static void ChooseFile(string path, string button)
        {
            Answer(dialog =>
            {
                Find<ComboBox>(dialog, box => !box.Text.Contains("*")).Text = path;
                Click(dialog, button);
            });
        }

        internal static void Click(Form dialog, string button)
        {
            Find<Button>(dialog, b => b.Text == button).PerformClick();
        }

        // Mono draws a message box's text itself; its form keeps it in the field msgbox_text.
        internal static string MessageText(Form dialog)
        {
            return (string)dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(dialog);
        }

        internal static T Find<T>(Control parent, Func<T, bool> match) where T : Control
        {
            foreach (Control child in parent.Controls)
            {
                var found = child is T mine && match(mine) ? mine : Find(child, match);
                if (found != null) return found;
            }
            return null;
        }
    }
}
