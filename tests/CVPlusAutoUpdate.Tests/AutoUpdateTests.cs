/*
 * Runs AutoUpdate end to end against a temporary remote folder. Publish writes the version file
 * and a copy of this test assembly as the updater, signed with keys that MakeKeys creates once.
 * Answering runs AutoUpdate while a WinForms timer clicks the message boxes it shows, and returns
 * the text of the last box. When AutoUpdate starts the downloaded copy, that copy's Program.Main
 * writes its arguments to a mark file for the test to read. The constructor and Dispose delete the
 * downloaded file and the mark, so one test never sees another's leftovers.
 */
using System;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Security.Cryptography.X509Certificates;
using System.Windows.Forms;
using Xunit;

namespace CVPlusAutoUpdate.Tests {
    /// <summary>
    /// One test for each path of AutoUpdate, against a remote folder made here. The message boxes
    /// it shows are answered by the test.
    /// </summary>
    public class AutoUpdateTests : IDisposable {
        const string Separator = "&**#@!";
        /// <summary>
        /// The trailing "/" is needed because AutoUpdate appends the assembly name directly, giving
        /// for example ".../cvplus-remote-ab12/AutoUpdateExample/".
        /// </summary>
        readonly string remote = Path.Combine(Path.GetTempPath(), "cvplus-remote-" + Guid.NewGuid().ToString("N")) + "/";
        readonly string downloaded = Path.Combine(Application.StartupPath, "CVPlusAutoUpdate.exe");
        /// <summary>
        /// Made absolute against this process's current directory, which a process started by
        /// AutoUpdate inherits, so it names the same file the updater writes.
        /// </summary>
        readonly string startedMark = Path.GetFullPath(Program.StartedMark);

        public AutoUpdateTests() {
            File.Delete(downloaded);
            File.Delete(startedMark);
        }

        public void Dispose() {
            if (Directory.Exists(remote)) Directory.Delete(remote, true);
            File.Delete(downloaded);
            File.Delete(startedMark);
        }

        /// <summary>
        /// Puts "version|installer" and the updater (this test program) where AutoUpdate looks for
        /// them, the updater signed by a publisher whose root this user trusts unless signed is false.
        /// </summary>
        void Publish(string assemblyName, string version, bool signed = true) {
            string folder = Path.Combine(remote, assemblyName);
            Directory.CreateDirectory(folder);
            File.WriteAllText(Path.Combine(folder, "CVPlusupdate.dat"), version + "|setup.msi");
            File.Copy(Assembly.GetExecutingAssembly().Location, Path.Combine(folder, "CVPlusAutoUpdate.exe"));
            // Run executes in the Keys folder, so the relative names publisher.spc and
            // publisher.pvk resolve there.
            if (signed) Run(Keys, "signcode", "-spc publisher.spc -v publisher.pvk \"" + Path.Combine(folder, "CVPlusAutoUpdate.exe") + "\"");
        }

        /// <summary>A publisher's key and certificate, made once, issued by a root added to this user's trusted roots.</summary>
        static readonly string Keys = MakeKeys();

        static string MakeKeys() {
            string keys = Path.Combine(Path.GetTempPath(), "cvplus-keys-" + Guid.NewGuid().ToString("N"));
            Directory.CreateDirectory(keys);
            // -r makes a self-signed root; the publisher certificate below is issued by it, and
            // cert2spc converts that certificate to the form signcode takes.
            Run(keys, "makecert", "-r -n \"CN=Test Root\" -sv root.pvk root.cer");
            Run(keys, "makecert", "-n \"CN=Test Publisher\" -iv root.pvk -ic root.cer -sv publisher.pvk publisher.cer");
            Run(keys, "cert2spc", "publisher.cer publisher.spc");
            // Trusting the root for this user lets a signature chain up to it, which is what
            // IsSignedByTrustedPublisher requires.
            var roots = new X509Store(StoreName.Root, StoreLocation.CurrentUser);
            roots.Open(OpenFlags.ReadWrite);
            roots.Add(new X509Certificate2(Path.Combine(keys, "root.cer")));
            roots.Close();
            return keys;
        }

        static void Run(string folder, string tool, string arguments) {
            var run = Process.Start(new ProcessStartInfo(tool, arguments) { WorkingDirectory = folder, UseShellExecute = false, RedirectStandardOutput = true });
            // Output is read to its end before waiting, so a tool that fills the pipe buffer
            // cannot block forever; any nonzero exit code fails the test.
            run.StandardOutput.ReadToEnd();
            run.WaitForExit();
            Assert.Equal(0, run.ExitCode);
        }

        /// <summary>
        /// AutoUpdate builds its remote folder from this same name, so Publish(Entry, ...) puts the
        /// files where it looks.
        /// </summary>
        static string Entry => Assembly.GetEntryAssembly().GetName().Name;

        /// <summary>Runs AutoUpdate, answering its message boxes with the button captioned answer (else the first); returns the last box's text.</summary>
        static string Answering(string answer, string remotePath, out bool closeForUpdate) {
            string shown = null;
            // A Forms timer ticks inside the modal loop that a message box runs, so it can close
            // boxes while AutoUpdate is blocked on them.
            var timer = new Timer { Interval = 50 };
            timer.Tick += (s, e) => {
                foreach (Form box in Application.OpenForms.Cast<Form>().ToArray()) {
                    if (box.GetType().Name != "MessageBoxForm") continue;
                    shown = (string)box.GetType().GetField("msgbox_text", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(box);
                    (box.Controls.OfType<Button>().FirstOrDefault(b => b.Text == answer) ?? box.Controls.OfType<Button>().First()).PerformClick();
                }
            };
            timer.Start();
            try {
                string commandLine = "";
                closeForUpdate = new CVPlusAutoUpdate().AutoUpdate(ref commandLine, remotePath);
            } finally {
                // Disposed even if AutoUpdate throws, so no timer is left to click boxes shown by
                // a later test.
                timer.Dispose();
            }
            return shown;
        }

        [Fact]
        public void RemoteVersionNotNewerSaysSoAndKeepsRunning() {
            // "0.0" is never newer than the runner's product version, so only the "no updates" box
            // appears and nothing is downloaded.
            Publish(Entry, "0.0");
            Assert.Equal("No Updates are available.", Answering("OK", remote, out bool close));
            Assert.False(close);
            Assert.False(File.Exists(downloaded));
        }

        [Fact]
        public void NewerVersionAcceptedDownloadsAndStartsTheUpdater() {
            Publish(Entry, "99.0");
            Assert.Contains("Do you want to upgrade?", Answering("Yes", remote, out bool close));
            Assert.True(close);
            Assert.True(File.Exists(downloaded));
            // The updater runs on its own, so this polls up to 300 × 100 ms = 30 s for its mark.
            for (int i = 0; i < 300 && !File.Exists(startedMark); i++) System.Threading.Thread.Sleep(100);
            string args = File.ReadAllText(startedMark);
            // Example: "C:\app\runner.exe|/tmp/r/Entry/|setup.msi|&**#@!|", followed by the
            // runner's own command line.
            Assert.Contains(Application.ExecutablePath + "|" + remote + Entry + "/|setup.msi|" + Separator + "|", args);
        }

        [Fact]
        public void NewerUnsignedUpdaterIsNotRun() {
            // The unsigned download fails the signature check, so it is deleted and the error box
            // shows the exception message.
            Publish(Entry, "99.0", signed: false);
            Assert.Contains("not signed by a trusted publisher", Answering("Yes", remote, out bool close));
            Assert.False(File.Exists(downloaded));
            // Gives a wrongly started updater a second to write its mark before the check below.
            System.Threading.Thread.Sleep(1000);
            Assert.False(File.Exists(startedMark));
        }

        [Fact]
        public void NewerVersionDeclinedDownloadsNothing() {
            // Newer as a version, though "10.0" sorts before this runner's "2.9.3" as text.
            Publish(Entry, "10.0");
            // Declining returns false before any download.
            Assert.Contains("Do you want to upgrade?", Answering("No", remote, out bool close));
            Assert.False(close);
            Assert.False(File.Exists(downloaded));
        }

        [Fact]
        public void UnreachableRemoteReportsTheProblemAndCloses() {
            // The folder has no version file, so opening it throws, and the catch reports the
            // problem and returns true.
            Assert.Contains("There was a problem runing the Auto Update.", Answering("OK", remote + "missing/", out bool close));
            Assert.True(close);
        }

        [Fact]
        public void SecondRunWithTheSeparatorDeletesTheUpdaterAndFetchesNothing() {
            // A newer version waits on the remote side: fetching it would stop at a question.
            Publish("AutoUpdateExample", "99.0");
            File.WriteAllText(downloaded, "left by the first run");
            // With the separator among the arguments, AutoUpdate only deletes the updater and
            // returns false, before any download or question.
            var run = Process.Start(new ProcessStartInfo("mono", "AutoUpdateExample.exe " + remote + " " + Separator) {
                WorkingDirectory = Application.StartupPath, UseShellExecute = false, RedirectStandardOutput = true });
            string output = run.StandardOutput.ReadToEnd();
            Assert.True(run.WaitForExit(60000));
            // Only the separator is removed, so "R &**#@!" leaves "R ", with the trailing space.
            Assert.Contains("close for update: False; command line left: " + remote + " ", output);
            Assert.False(File.Exists(downloaded));
        }
    }

    static class Program {
        internal const string StartedMark = "updater-started.txt";

        /// <summary>Started as the downloaded updater: records its command line in the working folder.</summary>
        static void Main(string[] args) {
            // The arguments are joined with spaces and written to the mark file in the current
            // working folder.
            File.WriteAllText(StartedMark, string.Join(" ", args));
        }
    }
}
