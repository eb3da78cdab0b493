using System;

namespace AutoUpdateExample {
    /// <summary>
    /// Checks for a newer version at its start, as a program using the library does:
    /// AutoUpdateExample.exe REMOTEPATH, where REMOTEPATH (a folder or a web address, ending in "/")
    /// holds AutoUpdateExample/CVPlusupdate.dat ("version|installer") and CVPlusAutoUpdate.exe.
    /// </summary>
    static class Program {
        [STAThread]
        static void Main(string[] args) {
            string commandLine = "";
            bool closeNow = new CVPlusAutoUpdate.CVPlusAutoUpdate().AutoUpdate(ref commandLine, args.Length > 0 ? args[0] : "");
            Console.WriteLine("close for update: " + closeNow + "; command line left: " + commandLine);
        }
    }
}
