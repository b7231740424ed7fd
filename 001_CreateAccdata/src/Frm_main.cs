/*
 * Creates a new Access database file by copying a template into a user-chosen folder, then records
 * that file's path in an options file next to the program. On load, the first line of
 * LanguageOption.txt picks Thai or English tooltips. BtnOpenfile_Click fills TxtFolder, and
 * BtnSave_Click checks both text boxes before copying. SaveDatabaseOption runs only after the copy
 * succeeds.
 */
using System;
using System.IO;
using System.Windows.Forms;

namespace CreateAccdata
{
    public partial class Frm_main
    {
        /// <summary>
        /// First line of LanguageOption.txt; stays null when that file is missing.
        /// </summary>
        private string myLanguage;
        private string mErrorMsg;
        private string mOKMsg;
        private string mFilenameMsg;
        private string mDirectoryMsg;

        private void Frm_main_Load(object sender, EventArgs e)
        {
            ReadLanguageOptionFile();

            // Any value other than exactly "TH", including null, takes the English branch.
            if (myLanguage == "TH")
            {
                ToolTip.SetToolTip(BtnOpenfile, "เลือก Folder สำหรับเก็บฐานข้อมูล");
                ToolTip.SetToolTip(BtnSave, "สร้างฐานข้อมูล");
                ToolTip.SetToolTip(BtnExit, "จบการทำงาน");
            }
            else
            {
                ToolTip.SetToolTip(BtnOpenfile, "Select Folder");
                ToolTip.SetToolTip(BtnSave, "Create Database");
                ToolTip.SetToolTip(BtnExit, "Close program");

                // BtnSave_Click shows these strings in its warning, success and error boxes.
                mErrorMsg = "Error ! ";
                mOKMsg = "Create database successfully ";
                mFilenameMsg = "Please enter database file name  ! ";
                mDirectoryMsg = "Please select directory ! ";
            }
        }

        private void BtnExit_Click(object sender, EventArgs e)
        {
            Close();
        }

        private void BtnOpenfile_Click(object sender, EventArgs e)
        {
            FolderBrowserDialog.ShowDialog();
            // TxtFolder supplies the folder that BtnSave_Click and SaveDatabaseOption both join
            // with the file name.
            TxtFolder.Text = FolderBrowserDialog.SelectedPath;
        }

        private void BtnSave_Click(object sender, EventArgs e)
        {
            string newDbFileName, dbFileName;

            try
            {
                // An empty name or folder shows a warning and returns before any file is touched.
                if (TxtFilename.Text.Length == 0)
                {
                    MessageBox.Show(mFilenameMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                    return;
                }

                if (TxtFolder.Text.Length == 0)
                {
                    MessageBox.Show(mDirectoryMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                    return;
                }

                Cursor.Current = Cursors.WaitCursor;
                dbFileName = Application.StartupPath + @"\Data\tmpdb.mdb";
                // Example: folder C:\Db and name Shop give C:\Db\Shop.mdb.
                newDbFileName = TxtFolder.Text + @"\" + TxtFilename.Text + ".mdb";
                // If this copy throws, the catch below skips SaveDatabaseOption and leaves the
                // form open.
                My.MyProject.Computer.FileSystem.CopyFile(dbFileName, newDbFileName);

                SaveDatabaseOption();
                Cursor.Current = Cursors.Default;

                MessageBox.Show(mOKMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information);
                Close();
            }
            catch (Exception ex)
            {
                MessageBox.Show(mErrorMsg + ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning);
                Cursor.Current = Cursors.Default;
            }
        }

        /// <summary>
        /// Writes eight positional lines: type "0", the database path, four empty lines,
        /// autoConnect "0", then authentication "S".
        /// </summary>
        private void SaveDatabaseOption()
        {
            string FileName;
            string autoConnect;
            string authentication;
            string databaseType;
            string databaseFile;
            // File.CreateText replaces any existing options file.
            FileName = Application.StartupPath + @"\DatabaseOption.txt";

            databaseType = "0";
            autoConnect = "0";
            authentication = "S";
            // Built the same way as newDbFileName, so the options file names the copy just made.
            databaseFile = TxtFolder.Text + @"\" + TxtFilename.Text + ".mdb";

            using (TextWriter tw = File.CreateText(FileName))
            {
                tw.WriteLine(databaseType);
                tw.WriteLine(databaseFile);
                tw.WriteLine("");
                tw.WriteLine("");
                tw.WriteLine("");
                tw.WriteLine("");
                tw.WriteLine(autoConnect);
                tw.WriteLine(authentication);
                tw.Close();
            }
        }

        /// <summary>
        /// Only the first line is read. A missing file returns without setting myLanguage, and any
        /// exception sets it to "TH".
        /// </summary>
        private void ReadLanguageOptionFile()
        {
            string line;

            try
            {
                var FileName = Application.StartupPath + @"\LanguageOption.txt";

                if (!File.Exists(FileName))
                    return;

                Cursor.Current = Cursors.WaitCursor;
                using (var sr = File.OpenText(FileName))
                {
                    line = sr.ReadLine();

                    myLanguage = line;
                    sr.Close();
                }
            }
            catch (Exception)
            {
                myLanguage = "TH";
            }
        }
    }
}
