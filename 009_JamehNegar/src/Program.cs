/*
 * Acts as a launcher that installs a pending update and then starts TotalSystem.exe from the
 * working directory. It exits early if Config.mdb is missing or another Jameh Negar.exe process is
 * running. Two flags in the ConnectionInfo table of Config.mdb decide whether the Update folder is
 * processed: NewDownloadOcuured must read "1" and FileCopyied must not. The install waits for any
 * running TotalSystem.exe to exit, routes each update file by extension and then flips both flags
 * so later launches skip it. Any exception is appended to IDMErrorLog.txt and rethrown.
 */
using System;
using System.IO;
using System.Diagnostics;
using System.Windows.Forms;

namespace Jameh_Negar
{
    static class Program
    {
        /// <summary>
        /// The main entry point for the application.
        /// </summary>
        [STAThread]
        static void Main()
        {
            // Semicolon-terminated list of the file names kept in the working directory when stale
            // files are cleared; the matching test appends ";" to each name.
            string nameFiles="Config.mdb;Jameh Negar.exe;Jameh Negar.exe.config;Jameh Negar.pdb;Jameh Negar.vshost.exe;Jameh Negar.vshost.exe.config;Jameh Negar.vshost.exe.manifest;Main.xml;User.xml;uninstall.exe;IDMErrorLog.txt;lua5.1.dll;";
            string fileInfo ="";
            // Both folders sit under the current working directory, which is not necessarily the
            // executable's folder.
            string sourceFolder = Environment.CurrentDirectory + "\\Update";
            string destFolder = Environment.CurrentDirectory + "\\Reports";
            try
            {
                if (!File.Exists(Environment.CurrentDirectory + "\\Config.mdb"))
                {
                    MessageBox.Show("فایل تنظیمات برنامه یافت نشد", "اطلاعیه", MessageBoxButtons.OK,
                                    MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1,
                                    MessageBoxOptions.RightAlign);
                    return;
                }
                // FindMyProcesses leaves out the current process, so a nonzero result means
                // another instance is already running.
                if (FindMyProcesses("Jameh Negar.exe") != 0)
                    return;
                // Install only when a new download is flagged and not yet marked as copied.
                if(FindExtractOccured() && !FileCopiedState())
                {           
                    if (Directory.Exists(sourceFolder))
                    {
                        // Gives a running TotalSystem.exe one second to exit; if it is still
                        // running on the second check, nothing is installed and the flags stay
                        // unchanged.
                        if (FindTotalSystem() != 0)
                        {
                            System.Threading.Thread.Sleep(1000);
                        }
                        if (FindTotalSystem() == 0)
                        {
                            if (!Directory.Exists(destFolder))
                                Directory.CreateDirectory(destFolder);
                            if (!Directory.Exists(destFolder + "\\sisRep"))
                                Directory.CreateDirectory(destFolder + "\\sisRep");


                            // A TotalSystem.exe inside the Update folder triggers removal of every
                            // working-directory file not in nameFiles. "User.xml" becomes
                            // "User.xml;" and is kept, while "Main.xml.bak" is deleted. Because
                            // this is a substring test, a name such as "ser.xml" also matches.
                            if (File.Exists(sourceFolder + "\\TotalSystem.exe"))
                            {
                                foreach (string var in Directory.GetFiles(Environment.CurrentDirectory ))
                                {
                                    if (!nameFiles.Contains(Path.GetFileName(var) + ";"))
                                        File.Delete(Path.GetFileName(var));
                                }
                            }

                            // Language files in Update\fa are moved into a local fa folder with
                            // overwrite before the general pass below.
                            if (Directory.Exists(sourceFolder + "\\fa"))
                            {

                                if (!Directory.Exists(Environment.CurrentDirectory + "\\fa"))
                                    Directory.CreateDirectory(Environment.CurrentDirectory + "\\fa");
                                foreach (var tempFile in Directory.GetFiles(sourceFolder + "\\fa"))
                                {
                                    File.Copy(tempFile,Environment.CurrentDirectory + "\\fa\\" + Path.GetFileName(tempFile),true);
                                    File.Delete(tempFile);
                                }
                                // Directory.Delete without the recursive flag needs the folder to
                                // be empty, which holds once its top-level files have been moved.
                                Directory.Delete(sourceFolder + "\\fa");
                            }       

                            // Files in all subfolders are collected, but each one is placed by its
                            // bare file name, so the folder structure is flattened.
                            foreach (string var in Directory.GetFiles(sourceFolder, "*.*",SearchOption.AllDirectories))
                            {
                                bool flag;

                                fileInfo = Path.GetFileName(var);
                                // .rar archives and Jameh Negar.exe are skipped, neither copied
                                // nor deleted, so they remain in the Update folder.
                                if (Path.GetExtension(fileInfo).ToLower() != ".rar" && Path.GetFileName(fileInfo) != "Jameh Negar.exe")
                                {
                                    flag = false;
                                    // A report replaces every same-named copy anywhere under
                                    // Reports. For example, if A.rpt exists in Reports\x and
                                    // Reports\y, both are overwritten. If no copy exists, it goes
                                    // into Reports\sisRep.
                                    if (Path.GetExtension(fileInfo).ToLower() == ".rpt")
                                    {
                                        foreach (string str3 in Directory.GetFiles(destFolder, fileInfo,
                                                                                   SearchOption.AllDirectories))
                                        {
                                            File.Delete(str3);
                                            File.Copy(var, str3, true);
                                            flag = true;
                                        }
                                        if (!flag && Directory.Exists(destFolder + "\\sisRep"))
                                        {
                                            File.Copy(var, destFolder + "\\sisRep\\" + fileInfo, true);
                                        }
                                        flag = false;
                                    }
                                    else if (Path.GetExtension(fileInfo).ToLower() == ".mdf" ||
                                             Path.GetExtension(fileInfo).ToLower() == ".ldf" ||
                                             Path.GetExtension(fileInfo).ToLower() == ".ndf")
                                    {
                                        if (!Directory.Exists(Environment.CurrentDirectory + "\\BAK"))
                                            Directory.CreateDirectory(Environment.CurrentDirectory + "\\BAK");
                                        if (!Directory.Exists(Environment.CurrentDirectory + "\\Data\\"))
                                            Directory.CreateDirectory(Environment.CurrentDirectory + "\\Data");

                                        if (Directory.Exists(Environment.CurrentDirectory + "\\BAK"))
                                            File.Copy(var, Environment.CurrentDirectory + "\\BAK\\" + fileInfo, true);
 
                                        if (Directory.Exists(Environment.CurrentDirectory + "\\Data"))
                                            File.Copy(var, Environment.CurrentDirectory + "\\Data\\" + fileInfo, true);

                                    }
                                    else
                                    {

                                        File.Copy(var, Environment.CurrentDirectory + "\\" + fileInfo, true);
                                       
                                    }

                                    // The source file is removed only after its copy succeeded; a
                                    // failed copy throws first and leaves it in place.
                                    File.Delete(var);
                                }

                            }

                            // Sets FileCopyied and clears NewDownloadOcuured; the return value is
                            // not read here.
                            FileCoyied();
                        }
                    }
                }
                // This launch runs whether or not an update was installed.
                if (File.Exists(Environment.CurrentDirectory + "\\TotalSystem.exe"))
                {
                    Process.Start(Environment.CurrentDirectory + "\\TotalSystem.exe");
                }
                else
                {
                    MessageBox.Show("فایل اجرایی سیستم جامع موجود نیست ", "اطلاعیه", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                }
            }
            catch(Exception ex)
            {
                // The log path is relative to the working directory. Only the exception message is
                // appended, with no separator, and the rethrow then ends the process.
                if(!File.Exists("IDMErrorLog.txt"))
                    File.CreateText("IDMErrorLog.txt").Close();
                File.AppendAllText("IDMErrorLog.txt",ex.Message);
                throw;
            }


        }

        /// <summary>
        /// Uses a WMI query over Win32_Process, excluding the current process id. It returns the id
        /// of the first process whose name exactly equals ProcessName, with case significant, or 0
        /// if there is none.
        /// </summary>
        private static uint FindMyProcesses(string ProcessName)
        {
            int proId = Process.GetCurrentProcess().Id;

            var SelectString = new System.Management.ObjectQuery("SELECT * FROM Win32_Process WHERE ProcessId <>" + proId);
            var SearchProcess = new System.Management.ManagementObjectSearcher(SelectString);
            var foundOne = SearchProcess.Get();

            if (foundOne.Count > 0)
            {
                foreach (System.Management.ManagementObject Process in foundOne)
                {
                    if (Process["Name"].ToString() == ProcessName)
                    {
                        return (uint)Process["ProcessId"];                       
                    }
                }
            }
            return 0;
        }

        /// <summary>
        /// Same WMI scan as FindMyProcesses without excluding the current process. It returns the
        /// first TotalSystem.exe process id or 0, so 0 means it is not running.
        /// </summary>
        private static uint FindTotalSystem()
        {
            String ProcessName = "TotalSystem.exe";

            var SelectString = new System.Management.ObjectQuery("SELECT * FROM Win32_Process ");
            var SearchProcess = new System.Management.ManagementObjectSearcher(SelectString);
            var foundOne = SearchProcess.Get();

            if (foundOne.Count > 0)
            {
                foreach (System.Management.ManagementObject Process in foundOne)
                {
                    if (Process["Name"].ToString() == ProcessName)
                    {
                        return (uint)Process["ProcessId"];
                    }
                }
            }
            return 0;
        }

        /// <summary>
        /// Reads the NewDownloadOcuured flag. It is true only when ConValue converts to the string
        /// "1"; a missing row gives null and so false. Each call opens and closes its own
        /// connection built from the settings connection string.
        /// </summary>
        private static bool FindExtractOccured()
        {
            var cn = new System.Data.OleDb.OleDbConnection(Properties.Settings.Default.cn);
            var cmd = new System.Data.OleDb.OleDbCommand("Select ConValue from ConnectionInfo where ConType='NewDownloadOcuured'", cn);
            if (cn.State!=System.Data.ConnectionState.Open)
            {
                cn.Open(); 
            }
            var value = cmd.ExecuteScalar();
            cn.Close();
            if (value != null)
            {
                return value.ToString() == "1";
            }
            return false;
        }
        /// <summary>
        /// First sets FileCopyied to 1. Only if that update touched at least one row does it set
        /// NewDownloadOcuured to 0. The result is true only when that second update affected
        /// exactly two rows, and the connection is closed on both paths.
        /// </summary>
        private static bool FileCoyied()
        {
            var cn = new System.Data.OleDb.OleDbConnection(Properties.Settings.Default.cn);
            var cmd = new System.Data.OleDb.OleDbCommand("Update ConnectionInfo SET ConValue=1 where ConType='FileCopyied'", cn);
            if (cn.State != System.Data.ConnectionState.Open)
            {
                cn.Open();
            }

            int value = cmd.ExecuteNonQuery();
            if (value > 0)
            {
                var cmd2 = new System.Data.OleDb.OleDbCommand("Update ConnectionInfo SET ConValue=0 where ConType='NewDownloadOcuured' ", cn);
                value = cmd2.ExecuteNonQuery();
                if (cn.State != System.Data.ConnectionState.Closed)
                {
                    cn.Close();
                }
                return value == 2 ;
            }
            if (cn.State != System.Data.ConnectionState.Closed)
            {
                cn.Close();
            }
            return false;

        }

        /// <summary>
        /// Reads the FileCopyied flag and applies the same "1" rule as FindExtractOccured.
        /// </summary>
        private static bool FileCopiedState()
        {
            var cn = new System.Data.OleDb.OleDbConnection(Properties.Settings.Default.cn);
            var cmd = new System.Data.OleDb.OleDbCommand("Select ConValue from ConnectionInfo where ConType='FileCopyied'", cn);
            if (cn.State != System.Data.ConnectionState.Open)
            {
                cn.Open();
            }
            var value = cmd.ExecuteScalar();
            cn.Close();
            if (value != null)
            {
                return value.ToString() == "1";
            }
            return false;
        }

        /// <summary>
        /// Recursively mirrors sourceFolder into destFolder, creating folders as needed and
        /// overwriting same-named files. Nothing is deleted from either side.
        /// </summary>
        public static void CopyFolder(string sourceFolder, string destFolder)
        {
            if (!Directory.Exists(destFolder))
                Directory.CreateDirectory(destFolder);   
            string[] files = Directory.GetFiles(sourceFolder);
            foreach (string file in files)
            {
                string name = Path.GetFileName(file);
                string dest = Path.Combine(destFolder, name);
                File.Copy(file, dest,true);
            }
            string[] folders = Directory.GetDirectories(sourceFolder);
            foreach (string folder in folders)
            {
                string name = Path.GetFileName(folder);
                string dest = Path.Combine(destFolder, name);
                CopyFolder(folder, dest);
            }
        }

    }
}
