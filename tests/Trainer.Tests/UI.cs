using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;

/// <summary>
/// Drives the windows as a person would: finds controls by name, clicks them and answers modal windows.
/// Every window still open when a test ends is closed.
/// </summary>
public abstract class UI : IDisposable
{
    /// <summary>Captions of the modal windows answered by Answer, in order.</summary>
    protected readonly List<string> Captions = new List<string>();

    protected static T Find<T>(Control parent, string name) where T : Control => (T)parent.Controls.Find(name, true)[0];

    protected static void Click(Control parent, string name) => Find<Button>(parent, name).PerformClick();

    protected static T Open<T>() where T : Form => Application.OpenForms.OfType<T>().Last();

    /// <summary>
    /// Answers the next modal windows that open, one result each: a message box is closed with the
    /// result; a file dialog gets fileName typed into its name box and is accepted, again on each tick
    /// until it has closed; a message box that a file dialog brings is closed with the next result.
    /// </summary>
    protected void Answer(string fileName, params DialogResult[] results)
    {
        var queue = new Queue<DialogResult>(results);
        var clock = new Timer { Interval = 30 };
        Form answered = null;
        var result = DialogResult.None;
        int ticks = 0;
        clock.Tick += (sender, e) =>
        {
            var window = new ArrayList(Application.OpenForms).Cast<Form>().LastOrDefault(f => f.Modal);
            if (window == null || window == answered && fileName == null) return;
            if (window != answered)
            {
                if (queue.Count == 0)
                {
                    clock.Dispose();
                    return;
                }
                Captions.Add(window.Text);
                result = queue.Dequeue();
                answered = window;
                // A file dialog shows the same window each time: once hidden, it is new again.
                window.VisibleChanged += (s, a) => { if (!((Form)s).Visible) answered = null; };
            }
            if (fileName == null || !window.Controls.OfType<ComboBox>().Any())
            {
                window.DialogResult = result;
                return;
            }
            // A file dialog shown for the first time takes a while before it accepts a name.
            if (++ticks < 10) return;
            window.Controls.OfType<ComboBox>().Last(box => box.GetType() == typeof(ComboBox)).Text = fileName;
            // Clicked after this tick, so that a question the click brings is answered by the next one.
            window.BeginInvoke(new Action(((Button)window.AcceptButton).PerformClick));
        };
        clock.Start();
    }

    public virtual void Dispose()
    {
        foreach (Form window in new ArrayList(Application.OpenForms)) window.Dispose();
    }
}
