using System;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using Xunit;

// One window at a time: the forms, their timers and Application.OpenForms are shared by all tests.
[assembly: CollectionBehavior(DisableTestParallelization = true)]

namespace House.Tests
{
    /// <summary>
    /// Answers the message box that an action opens. MessageBox.Show is modal: it runs its own
    /// message loop on the test's thread, so a WinForms timer started before the action ticks inside
    /// that loop, finds the newest open form that was not open before, records its message and
    /// clicks its button. If no box opens, the action simply returns and the test fails (or, where no
    /// box is wanted, gets null); a box that will not close is disposed at the time limit, so the test
    /// fails instead of hanging.
    /// </summary>
    internal static class MessageBoxes
    {
        public static string Answer(Action action, int seconds = 10, bool wanted = true)
        {
            var before = Application.OpenForms.Cast<Form>().ToList();
            var deadline = DateTime.UtcNow.AddSeconds(seconds);
            string message = null;
            using (var timer = new Timer { Interval = 50 })
            {
                timer.Tick += (sender, e) =>
                {
                    var box = Application.OpenForms.Cast<Form>().LastOrDefault(f => !before.Contains(f));
                    if (box == null)
                    {
                        if (DateTime.UtcNow > deadline) timer.Stop();
                        return;
                    }
                    if (message == null)
                    {
                        // Mono draws the message itself and keeps it in this field.
                        var text = box.GetType().GetField("msgbox_text", BindingFlags.NonPublic | BindingFlags.Instance);
                        message = text?.GetValue(box) as string ?? box.Text;
                        var button = box.Controls.OfType<Button>().FirstOrDefault();
                        if (button != null) button.PerformClick(); else box.Close();
                    }
                    else if (DateTime.UtcNow > deadline)
                    {
                        box.Dispose();
                    }
                    else
                    {
                        box.Close();
                    }
                };
                timer.Start();
                action();
            }
            if (wanted) Assert.True(message != null, "no message box was shown");
            return message;
        }
    }
}
