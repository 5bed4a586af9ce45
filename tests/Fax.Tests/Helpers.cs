/*
 * Shared test support. TestFiles finds the checkout's top folder and writes small temp files,
 * including minimal multi-page TIFFs. WindowDriver runs WinForms windows on one STA thread and
 * drives them by control name. Each window test queues its body onto that thread through Run.
 * While a message box or file dialog blocks that thread, the Application.Idle handler answers it
 * from the static Answer and FileToOpen fields and records its text. Because that state is static
 * and shared, the assembly attribute turns off parallel test runs.
 */
using System;
using System.Collections.Concurrent;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Runtime.ExceptionServices;
using System.Threading;
using System.Windows.Forms;
using Xunit;

[assembly: CollectionBehavior(DisableTestParallelization = true)]

namespace Fax.Tests
{
    public static class TestFiles
    {
        /// <summary>The checkout's top folder (where Fax.sln is).</summary>
        public static string Root
        {
            get
            {
                // The walk starts at the test binary's folder and climbs one parent at a time.
                // TrimEnd stops a trailing slash from making GetDirectoryName return the same
                // folder. The loop ends only by finding Fax.sln or by an exception once no parent
                // is left.
                string dir = AppDomain.CurrentDomain.BaseDirectory;
                while (!File.Exists(Path.Combine(dir, "Fax.sln")))
                    dir = Path.GetDirectoryName(dir.TrimEnd('/'));
                return dir;
            }
        }

        /// <summary>A little-endian TIFF whose image directories are its pages.</summary>
        public static byte[] Tiff(int pages)
        {
            // This is the TIFF header: "II" marks little-endian byte order, 42 is the magic
            // number, and the 4-byte value after it puts the first image directory at offset 8,
            // right after the header.
            List<byte> data = new List<byte> { (byte)'I', (byte)'I', 42, 0 };
            data.AddRange(BitConverter.GetBytes(8));
            // Each page is an 18-byte directory: a 2-byte entry count, one 12-byte entry, and a
            // 4-byte offset to the next directory. Tiff(2) is therefore 8 + 2 × 18 = 44 bytes.
            for (int page = 0; page < pages; page++)
            {
                // One entry: tag 256 (ImageWidth), type 4 (LONG), count 1, value 1. No pixel data
                // is written.
                data.AddRange(BitConverter.GetBytes((ushort)1));
                data.AddRange(BitConverter.GetBytes((ushort)256));
                data.AddRange(BitConverter.GetBytes((ushort)4));
                data.AddRange(BitConverter.GetBytes(1));
                data.AddRange(BitConverter.GetBytes(1));
                // The last directory points to 0 to end the chain. Otherwise data.Count is where
                // this 4-byte field starts, so +4 is where the next directory begins; for the
                // first page that is 22 + 4 = 26.
                data.AddRange(BitConverter.GetBytes(page == pages - 1 ? 0 : data.Count + 4));
            }
            return data.ToArray();
        }

        public static string Write(byte[] data, string extension)
        {
            // A new GUID name per call keeps files from different tests and runs apart. Nothing
            // deletes them afterwards.
            string path = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") + extension);
            File.WriteAllBytes(path, data);
            return path;
        }
    }

    /// <summary>
    /// Works a program's window as its user would, on the one thread all window tests share.
    /// While a message box or an open-file dialog is up, Application.Idle answers it: the box's
    /// text goes to Messages and it is closed with Answer; the dialog is given FileToOpen.
    /// </summary>
    public static class WindowDriver
    {
        /// <summary>
        /// Filled by AnswerDialogs in the order boxes appear, and emptied at the start of every
        /// Run.
        /// </summary>
        public static readonly List<string> Messages = new List<string>();
        public static DialogResult Answer;
        public static string FileToOpen;
        /// <summary>
        /// Test bodies, consumed one at a time and in order by the single window thread.
        /// </summary>
        private static readonly BlockingCollection<Action> work = new BlockingCollection<Action>();

        static WindowDriver()
        {
            // The thread is STA because WinForms dialogs need it. As a background thread it lets
            // the test process exit while the loop still waits for work.
            Thread thread = new Thread(() =>
            {
                // Subscribed on this thread, so the handler also fires while a modal box runs its
                // own message loop here.
                Application.Idle += AnswerDialogs;
                foreach (Action action in work.GetConsumingEnumerable())
                    action();
            });
            thread.IsBackground = true;
            thread.SetApartmentState(ApartmentState.STA);
            thread.Start();
        }

        public static void Run<TForm>(Func<TForm> open, Action<TForm> test) where TForm : Form
        {
            Exception error = null;
            ManualResetEventSlim done = new ManualResetEventSlim();
            // The caller blocks until this body has run. Shared dialog state is reset first, so
            // nothing carries over from the previous test.
            work.Add(() =>
            {
                Messages.Clear();
                Answer = DialogResult.Yes;
                FileToOpen = null;
                try
                {
                    // The using block disposes the form even when the test throws. Show comes
                    // first so the form is on screen, as a user would see it.
                    using (TForm form = open())
                    {
                        form.Show();
                        test(form);
                    }
                }
                catch (Exception ex)
                {
                    error = ex;
                }
                // Set after the catch, so the waiting caller is released on success and failure
                // alike.
                done.Set();
            });
            done.Wait();
            // Rethrowing through ExceptionDispatchInfo keeps the original stack trace, so xUnit
            // reports the assertion where it failed.
            if (error != null)
                ExceptionDispatchInfo.Capture(error).Throw();
        }

        public static string LastMessage
        {
            // Null when no message box has appeared in the current test.
            get { return Messages.LastOrDefault(); }
        }

        public static T Find<T>(this Form form, string name) where T : Control
        {
            // Nested controls are searched too. Single throws if the name matches no control or
            // several, and the cast throws for a control of another type.
            return (T)form.Controls.Find(name, true).Single();
        }

        public static void Type(this Form form, string name, string text)
        {
            form.Find<Control>(name).Text = text;
        }

        public static void Press(this Form form, string name)
        {
            form.Find<Button>(name).PerformClick();
        }

        public static string[] Items(this Form form, string name)
        {
            // Items are turned into their ToString text, so assertions compare plain strings.
            return form.Find<ListBox>(name).Items.Cast<object>().Select(item => item.ToString()).ToArray();
        }

        /// <summary>Clicks the button until the condition holds or the time is up.</summary>
        public static bool PressUntil(this Form form, string name, Func<bool> condition, int seconds = 120)
        {
            // There is at least one press. The condition is checked again on return, so a success
            // that arrives at the deadline still counts. Sleeping here blocks the window thread
            // between polls.
            DateTime end = DateTime.Now.AddSeconds(seconds);
            while (true)
            {
                form.Press(name);
                if (condition() || DateTime.Now > end)
                    return condition();
                Thread.Sleep(500);
            }
        }

        private static void AnswerDialogs(object sender, EventArgs e)
        {
            // OpenForms is copied first, because answering a box closes it and changes the
            // collection during the loop.
            foreach (Form open in Application.OpenForms.Cast<Form>().ToList())
            {
                // A form counts as a message box when its type has a private msgbox_text field.
                // The DialogResult check skips a box already answered on an earlier idle pass, so
                // each text is recorded once.
                FieldInfo text = open.GetType().GetField("msgbox_text", BindingFlags.NonPublic | BindingFlags.Instance);
                if (text != null && open.DialogResult == DialogResult.None)
                {
                    Messages.Add((string)text.GetValue(open));
                    // Setting DialogResult closes the modal box with that result.
                    open.DialogResult = Answer;
                }
                else if (open.GetType().Name == "DialogForm" && FileToOpen != null)
                {
                    // The path goes into the last combo box of exactly type ComboBox, then Open is
                    // clicked. FileToOpen stays set, so any later file dialog in the same test
                    // gets the same path.
                    open.Controls.OfType<ComboBox>().Last(c => c.GetType() == typeof(ComboBox)).Text = FileToOpen;
                    open.Controls.OfType<Button>().Single(b => b.Text == "Open").PerformClick();
                }
            }
        }
    }
}
