using System;
using System.Collections.Generic;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;

namespace belsaFen.Tests
{
    /// <summary>
    /// Answers the modal forms that the code under test opens, so that no test waits for a click.
    /// A message box is closed and its text kept in Messages; any other dialog goes to the answer,
    /// or is closed. The timer ticks inside the dialog's own message loop.
    /// </summary>
    public sealed class Dialogs : IDisposable
    {
        public readonly List<string> Messages = new List<string>();
        private readonly Action<Form> _answer;
        private readonly HashSet<Form> _seen = new HashSet<Form>();
        private readonly Timer _timer = new Timer { Interval = 50 };

        public Dialogs(Action<Form> answer = null)
        {
            _answer = answer;
            _timer.Tick += delegate { Answer(); };
            _timer.Start();
        }

        private void Answer()
        {
            foreach (Form form in Application.OpenForms.Cast<Form>().ToList())
            {
                if (!form.Modal || !_seen.Add(form)) continue;
                object text = Field(form, "msgbox_text"); // Mono's message box keeps its text here
                if (text != null)
                {
                    Messages.Add((string)text);
                    form.Close();
                }
                else if (_answer != null)
                    _answer(form);
                else
                    form.Close();
            }
        }

        /// <summary>Answers Mono's folder browser: picks this folder and clicks OK.</summary>
        public static Action<Form> PickFolder(string folder)
        {
            return form =>
            {
                ((FolderBrowserDialog)Field(form, "owner")).SelectedPath = folder;
                form.Controls.OfType<Button>().Single(b => b.Text == "OK").PerformClick();
            };
        }

        private static object Field(Form form, string name)
        {
            FieldInfo field = form.GetType().GetField(name, BindingFlags.NonPublic | BindingFlags.Instance);
            return field == null ? null : field.GetValue(form);
        }

        public void Dispose()
        {
            _timer.Dispose();
        }
    }
}
