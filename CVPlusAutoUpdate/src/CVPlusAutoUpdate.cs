namespace CVPlusAutoUpdate {
    using Microsoft.VisualBasic;
    using System;
    using System.Net;
    using System.IO;
    using System.Windows.Forms;
    using System.Reflection;
#if MONO
    using Mono.Security.Authenticode;
#else
    using System.Runtime.InteropServices;
#endif

    /// <summary>
    /// This library/dll is used to update CV+ when a newer version is required and
    /// an new MSI file is avaiable. This will be used when the end user would be unable to
    /// update the CV+ when the application is running.
    /// </summary>
    public class CVPlusAutoUpdate {
        /// <summary>
        /// Auto update CV+
        /// </summary>
        /// <param name="CommandLine">The remaining command lines. This variable returns a value.</param>
        /// <param name="RemotePath">The remote path</param>
        /// <returns></returns>
        public bool AutoUpdate(
            ref string CommandLine,
            string RemotePath) {
            string InstallPath;
            string Seperator = "&**#@!";
            string ReMotePath;
            string VersionFile = "CVPlusupdate.dat";
            // Get the assembly name
            InstallPath = Assembly.GetEntryAssembly().GetName().Name;
            // Setup paths
            ReMotePath = RemotePath + InstallPath + "/";
            //Remove the Seperator,auto update and hand off other command lines
            CommandLine = Strings.Replace(Interaction.Command(), Seperator, "", 1, -1, CompareMethod.Binary);
            // If we are running inside the AutoUpdate
            if (Strings.InStr(Interaction.Command(), Seperator, CompareMethod.Binary) > 0) {
                // Try to delete AutoUpdate.exe, we need to delete it
                // because it will have been copied to the
                // CV+ install directory. 
                try {
                    File.Delete(Application.StartupPath + @"\CVPlusAutoUpdate.exe");
                } catch (Exception excep) {
                }
                return (false);
            }
            bool AppClosed = false;
            // Check for Updated client version
            try {
                string strProductVersion;
                WebClient wc = new WebClient();
                wc.Credentials = new NetworkCredential("USERNAME", "PASSWORD");
                using (StreamReader objReader = new StreamReader(wc.OpenRead(ReMotePath + VersionFile))) {
                    strProductVersion = objReader.ReadToEnd();
                }
                if (strProductVersion != "") {
                    string[] strTemp = Strings.Split(strProductVersion, "|", (-1), CompareMethod.Binary);
                    // Compared part by part as numbers; the product version may end in "+" and build data.
                    if (new Version(strTemp[0]) > new Version(Application.ProductVersion.Split('+')[0])) {
                        DialogResult lngYesNo = (DialogResult)Interaction.MsgBox(
                            "A New Version of ConnectorView is available, Do you want to upgrade?",
                            (MsgBoxStyle.YesNo),
                            null);
                        if (lngYesNo == DialogResult.Yes) {

                            // Start the AutoUpdate exe
                            string args = Application.ExecutablePath + "|" + ReMotePath + "|" + strTemp[1] + "|" + Seperator + "|" + Interaction.Command();
                            // download file
                            wc.DownloadFile(ReMotePath + "CVPlusAutoUpdate.exe", Application.StartupPath + @"\CVPlusAutoUpdate.exe");
                            // Run it only when its signature is intact and traces back to a trusted root
                            if (!IsSignedByTrustedPublisher(Application.StartupPath + @"\CVPlusAutoUpdate.exe")) {
                                File.Delete(Application.StartupPath + @"\CVPlusAutoUpdate.exe");
                                throw new Exception("The update is not signed by a trusted publisher.");
                            }
                            System.Diagnostics.Process.Start(Application.StartupPath + @"\CVPlusAutoUpdate.exe", args);
                            AppClosed = true;
                        } else if (lngYesNo == DialogResult.No) {
                            return (false);
                        }
                    } else {
                        Interaction.MsgBox("No Updates are available.", (MsgBoxStyle.OkOnly), null);
                    }
                }
            } catch (Exception excep) {
                // there is a problem, catch it
                AppClosed = true;
                Interaction.MsgBox(InstallPath + "There was a problem runing the Auto Update.\rPlease Contact [contact info]\r" + excep.Message, MsgBoxStyle.Critical, null);
            }
            return (AppClosed);
        }

#if MONO
        /// <summary>
        /// Whether the file's Authenticode signature is intact and traces back to a root this user
        /// or machine trusts.
        /// </summary>
        static bool IsSignedByTrustedPublisher(string file) {
            return new AuthenticodeDeformatter(file).Reason == 0;
        }
#else
        /// <summary>
        /// Whether the file's Authenticode signature is intact and traces back to a trusted root, as
        /// Windows checks it, without showing any window.
        /// </summary>
        static bool IsSignedByTrustedPublisher(string file) {
            WinTrustFileInfo info = new WinTrustFileInfo { pcwszFilePath = file };
            IntPtr pInfo = Marshal.AllocHGlobal(Marshal.SizeOf(info));
            try {
                Marshal.StructureToPtr(info, pInfo, false);
                WinTrustData data = new WinTrustData { dwUIChoice = WTD_UI_NONE, dwUnionChoice = WTD_CHOICE_FILE, pFile = pInfo };
                return WinVerifyTrust(new IntPtr(-1), WINTRUST_ACTION_GENERIC_VERIFY_V2, data) == 0;
            } finally {
                Marshal.DestroyStructure(pInfo, typeof(WinTrustFileInfo));
                Marshal.FreeHGlobal(pInfo);
            }
        }

        const int WTD_UI_NONE = 2;
        const int WTD_CHOICE_FILE = 1;
        static readonly Guid WINTRUST_ACTION_GENERIC_VERIFY_V2 = new Guid("00AAC56B-CD44-11d0-8CC2-00C04FC295EE");

        [DllImport("wintrust.dll", CharSet = CharSet.Unicode)]
        static extern int WinVerifyTrust(IntPtr hwnd, [MarshalAs(UnmanagedType.LPStruct)] Guid pgActionID, WinTrustData pWVTData);

        [StructLayout(LayoutKind.Sequential, CharSet = CharSet.Unicode)]
        class WinTrustFileInfo {
            public int cbStruct = Marshal.SizeOf(typeof(WinTrustFileInfo));
            public string pcwszFilePath;
            public IntPtr hFile;
            public IntPtr pgKnownSubject;
        }

        [StructLayout(LayoutKind.Sequential)]
        class WinTrustData {
            public int cbStruct = Marshal.SizeOf(typeof(WinTrustData));
            public IntPtr pPolicyCallbackData;
            public IntPtr pSIPClientData;
            public int dwUIChoice;
            public int fdwRevocationChecks;
            public int dwUnionChoice;
            public IntPtr pFile;
            public int dwStateAction;
            public IntPtr hWVTStateData;
            public IntPtr pwszURLReference;
            public int dwProvFlags;
            public int dwUIContext;
            public IntPtr pSignatureSettings;
        }
#endif
    }
}
