namespace CVPlusAutoUpdate {
    using Microsoft.VisualBasic;
    using System;
    using System.Net;
    using System.IO;
    using System.Windows.Forms;
    using System.Reflection;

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
            bool AutoUpdate = false;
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
                StreamReader objReader = new StreamReader(wc.OpenRead(ReMotePath + VersionFile));
                strProductVersion = objReader.ReadToEnd();
                objReader.Close();
                if (strProductVersion != "") {
                    string[] strTemp = Strings.Split(strProductVersion, "|", (-1), CompareMethod.Binary);
                    if (string.CompareOrdinal(strTemp[0], Application.ProductVersion) > 0) {
                        DialogResult lngYesNo = (DialogResult)Interaction.MsgBox(
                            "A New Version of ConnectorView is available, Do you want to upgrade?",
                            (MsgBoxStyle.YesNo),
                            null);
                        if (lngYesNo == DialogResult.Yes) {

                            // Start the AutoUpdate exe
                            string args = Application.ExecutablePath + "|" + ReMotePath + "|" + strTemp[1] + "|" + Seperator + "|" + Interaction.Command();
                            // download file
                            wc.DownloadFile(ReMotePath + "CVPlusAutoUpdate.exe", Application.StartupPath + @"\CVPlusAutoUpdate.exe");
                            // Run it
                            System.Diagnostics.Process.Start(Application.StartupPath + @"\CVPlusAutoUpdate.exe", args);
                            AppClosed = true;
                        } else if (lngYesNo == DialogResult.No) {
                            return (AutoUpdate);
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
    }
}
