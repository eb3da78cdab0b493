using System;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using Xunit;

namespace CVPlusAutoUpdate.Tests {
    /// <summary>
    /// One test for each path of AutoUpdate, against a remote folder made here. The message boxes
    /// it shows are answered by the test.
    /// </summary>
    public class AutoUpdateTests : IDisposable {
        const string Separator = "&**#@!";
        readonly string remote = Path.Combine(Path.GetTempPath(), "cvplus-remote-" + Guid.NewGuid().ToString("N")) + "/";
        readonly string downloaded = Path.Combine(Application.StartupPath, "CVPlusAutoUpdate.exe");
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

        /// <summary>Puts "version|installer" and the updater (this test program) where AutoUpdate looks for them.</summary>
        void Publish(string assemblyName, string version) {
            string folder = Path.Combine(remote, assemblyName);
            Directory.CreateDirectory(folder);
            File.WriteAllText(Path.Combine(folder, "CVPlusupdate.dat"), version + "|setup.msi");
            File.Copy(Assembly.GetExecutingAssembly().Location, Path.Combine(folder, "CVPlusAutoUpdate.exe"));
        }

        static string Entry => Assembly.GetEntryAssembly().GetName().Name;

        /// <summary>Runs AutoUpdate, answering its message box with the button captioned answer; returns the box's text.</summary>
        static string Answering(string answer, string remotePath, out bool closeForUpdate) {
            string shown = null;
            var timer = new Timer { Interval = 50 };
            timer.Tick += (s, e) => {
                foreach (Form box in Application.OpenForms.Cast<Form>().ToArray()) {
                    if (box.GetType().Name != "MessageBoxForm") continue;
                    shown = (string)box.GetType().GetField("msgbox_text", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(box);
                    box.Controls.OfType<Button>().First(b => b.Text == answer).PerformClick();
                }
            };
            timer.Start();
            try {
                string commandLine = "";
                closeForUpdate = new CVPlusAutoUpdate().AutoUpdate(ref commandLine, remotePath);
            } finally {
                timer.Dispose();
            }
            return shown;
        }

        [Fact]
        public void RemoteVersionNotNewerSaysSoAndKeepsRunning() {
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
            for (int i = 0; i < 300 && !File.Exists(startedMark); i++) System.Threading.Thread.Sleep(100);
            string args = File.ReadAllText(startedMark);
            Assert.Contains(Application.ExecutablePath + "|" + remote + Entry + "/|setup.msi|" + Separator + "|", args);
        }

        [Fact]
        public void NewerVersionDeclinedDownloadsNothing() {
            Publish(Entry, "99.0");
            Answering("No", remote, out bool close);
            Assert.False(close);
            Assert.False(File.Exists(downloaded));
        }

        [Fact]
        public void UnreachableRemoteReportsTheProblemAndCloses() {
            Assert.Contains("There was a problem runing the Auto Update.", Answering("OK", remote + "missing/", out bool close));
            Assert.True(close);
        }

        [Fact]
        public void SecondRunWithTheSeparatorDeletesTheUpdaterAndFetchesNothing() {
            // A newer version waits on the remote side: fetching it would stop at a question.
            Publish("AutoUpdateExample", "99.0");
            File.WriteAllText(downloaded, "left by the first run");
            var run = Process.Start(new ProcessStartInfo("mono", "AutoUpdateExample.exe " + remote + " " + Separator) {
                WorkingDirectory = Application.StartupPath, UseShellExecute = false, RedirectStandardOutput = true });
            string output = run.StandardOutput.ReadToEnd();
            Assert.True(run.WaitForExit(60000));
            Assert.Contains("close for update: False; command line left: " + remote + " ", output);
            Assert.False(File.Exists(downloaded));
        }
    }

    static class Program {
        internal const string StartedMark = "updater-started.txt";

        /// <summary>Started as the downloaded updater: records its command line in the working folder.</summary>
        static void Main(string[] args) {
            File.WriteAllText(StartedMark, string.Join(" ", args));
        }
    }
}
