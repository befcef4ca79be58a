using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Text;
using System.Windows.Forms;
using Xunit;

// The windows share one display and one modem each: no two tests at once.
[assembly: CollectionBehavior(DisableTestParallelization = true)]

namespace LC_SMS_CS_2005_Demo.Tests
{
    /// <summary>
    /// Starts the modem stand-in on a pseudo-terminal, points GSMSMS_PORTS at it, opens the demo's
    /// main window as the program does, and answers the demo's message boxes and file dialog while
    /// keeping what the boxes said.
    /// </summary>
    public sealed class DemoSession : IDisposable
    {
        public readonly string Folder = Path.Combine(Path.GetTempPath(), "gsmsms-" + Guid.NewGuid().ToString("N"));
        public readonly string Port;
        public readonly frmMain Main;
        /// <summary>The text of each message box, in order.</summary>
        public readonly List<string> Messages = new List<string>();
        /// <summary>How the next message boxes are answered; OK when empty.</summary>
        public readonly Queue<DialogResult> Answers = new Queue<DialogResult>();
        /// <summary>The file that the next file dialog picks; null cancels it.</summary>
        public string FileToOpen;
        readonly List<Process> processes = new List<Process>();
        readonly StringBuilder modemLog = new StringBuilder();
        readonly Timer timer = new Timer { Interval = 50 };
        readonly Timer windowTimer = new Timer { Interval = 50 };

        /// <param name="pin">A SIM PIN for the stand-in's data, which makes its SIM start locked.</param>
        /// <param name="silentPort">Lists a port where nothing answers before the stand-in's.</param>
        public DemoSession(string pin = "", bool silentPort = false)
        {
            string bin = AppDomain.CurrentDomain.BaseDirectory;
            string data = Path.Combine(Folder, "modem.dat");
            Port = Path.Combine(Folder, "modem");
            Directory.CreateDirectory(Folder);
            File.WriteAllText(data, File.ReadAllText(Path.Combine(bin, "modem.dat")).Replace("pin=\n", "pin=" + pin + "\n"));
            Start("PTY,link=" + Port + ",raw,echo=0 EXEC:\"mono " + Path.Combine(bin, "modem.exe") + " " + data + "\"", Port);
            string ports = Port;
            if (silentPort)
            {
                string silent = Path.Combine(Folder, "silent");
                Start("PTY,link=" + silent + ",raw,echo=0 EXEC:\"sleep 600\"", silent);
                ports = silent + "," + Port;
            }
            Environment.SetEnvironmentVariable("GSMSMS_PORTS", ports);

            WindowsFormsSynchronizationContext.AutoInstall = false;
            Main = new frmMain();
            Main.Show();
            Application.DoEvents();
            timer.Tick += AnswerDialogs;
            timer.Start();
        }

        void Start(string arguments, string link)
        {
            var process = Process.Start(new ProcessStartInfo("socat", arguments) { UseShellExecute = false, RedirectStandardError = true });
            process.ErrorDataReceived += (sender, e) => { lock (modemLog) modemLog.AppendLine(e.Data); };
            process.BeginErrorReadLine();
            processes.Add(process);
            for (int i = 0; i < 100 && !File.Exists(link); i++) System.Threading.Thread.Sleep(50);
        }

        /// <summary>
        /// What the stand-in printed: each command it received, and each PDU.
        /// </summary>
        public string ModemLog()
        {
            lock (modemLog) return modemLog.ToString();
        }

        /// <summary>
        /// Waits up to five seconds for the stand-in to print the text, and returns its log.
        /// </summary>
        public string WaitForModem(string text)
        {
            for (int i = 0; i < 100; i++)
            {
                if (ModemLog().Contains(text)) break;
                System.Threading.Thread.Sleep(50);
            }
            return ModemLog();
        }

        /// <summary>
        /// Clicks the button as a user would, and returns the message boxes that it showed.
        /// </summary>
        public List<string> Click(Button button)
        {
            int before = Messages.Count;
            button.PerformClick();
            Application.DoEvents();
            return Messages.GetRange(before, Messages.Count - before);
        }

        /// <summary>
        /// Clicks a button that opens a modal window of type T, takes the steps in that window once
        /// it shows, then closes it.
        /// </summary>
        public void Click<T>(Button button, Action<T> steps) where T : Form
        {
            Exception failure = null;
            EventHandler tick = null;
            tick = (sender, e) =>
            {
                T window = Window<T>();
                if (window == null || !window.Visible) return;
                windowTimer.Stop();
                windowTimer.Tick -= tick;
                try { steps(window); }
                catch (Exception exception) { failure = exception; }
                window.Close();
            };
            windowTimer.Tick += tick;
            windowTimer.Start();
            button.PerformClick();
            if (failure != null) System.Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw();
        }

        /// <summary>
        /// Types the key into the box.
        /// </summary>
        public static void Press(TextBox box, char key)
        {
            typeof(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(box, new object[] { new KeyPressEventArgs(key) });
        }

        /// <summary>
        /// Types the keys (in the notation of SendKeys: "~" for Enter, "^z" for Ctrl+Z) into the box
        /// through its own key handling, as the keyboard does. SendKeys itself types only into the
        /// active window, and with no window manager there is none.
        /// </summary>
        public static void TypeKeys(TextBox box, string keys)
        {
            const BindingFlags hidden = BindingFlags.NonPublic | BindingFlags.Static;
            typeof(SendKeys).GetMethod("Parse", hidden).Invoke(null, new object[] { keys });
            typeof(SendKeys).Assembly.GetType("System.Windows.Forms.XplatUI").GetMethod("SendInput", hidden).Invoke(null, new object[] { box.Handle, typeof(SendKeys).GetField("keys", hidden).GetValue(null) });
            Application.DoEvents();
        }

        /// <summary>
        /// The open window of the type, or null.
        /// </summary>
        public static T Window<T>() where T : Form
        {
            return Application.OpenForms.OfType<T>().FirstOrDefault();
        }

        void AnswerDialogs(object sender, EventArgs e)
        {
            foreach (Form form in Application.OpenForms.Cast<Form>().ToList())
            {
                switch (form.GetType().Name)
                {
                    case "MessageBoxForm":
                        Messages.Add((string)form.GetType().GetField("msgbox_text", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(form));
                        form.DialogResult = Answers.Count > 0 ? Answers.Dequeue() : DialogResult.OK;
                        break;
                    case "DialogForm":
                        Main.OpenFileDialog1.FileName = FileToOpen ?? "";
                        form.DialogResult = FileToOpen == null ? DialogResult.Cancel : DialogResult.OK;
                        break;
                }
            }
        }

        public void Dispose()
        {
            timer.Stop();
            // The other windows first, as the main window owns them.
            foreach (Form form in Application.OpenForms.Cast<Form>().Reverse().ToList()) form.Close();
            frmMain.objSMS.CloseCOMPort();
            Application.DoEvents();
            foreach (Process process in processes)
            {
                // socat passes the signal on to the program it started.
                if (!process.HasExited) Process.Start("kill", "-TERM " + process.Id).WaitForExit();
                process.WaitForExit();
            }
            Directory.Delete(Folder, true);
        }
    }
}
