/*
 * Runs a one-shot update while staying invisible: on load it kills running copies of two
 * executables in the working directory, unpacks a downloaded zip into a subfolder and copies the
 * extracted files over the working directory. It then reads the connection settings from
 * setting.ini, reads an encrypted identifier from the local database and decrypts it. If the
 * vendor server returns a version row, it records the identifier, a Shamsi date and that version
 * there. ExtractFileToDirectory closes the form after its message on both success and failure.
 */
using System;
using System.Data;
using System.IO;
using System.Windows.Forms;

namespace UpdateFensaroExtract
{
    public partial class Form1 : Form
    {
        public Form1()
        {
            InitializeComponent();
        }
        /// <summary>
        /// Working directory captured in Form1_Load; ExtractFileToDirectory reads setting.ini from
        /// it, so Form1_Load must set it first.
        /// </summary>
        public string path = "";
        private void Form1_Load(object sender, EventArgs e)
        {
            this.Opacity = 0;
            path = Directory.GetCurrentDirectory();

            // Return values are ignored; these calls end matching processes before the copy step
            // below overwrites files in this directory.
            ProgramIsRunning(path + @"\UpdateFensaro.exe" );
            ProgramIsRunning(path + @"\NomayeshRalrator.exe");

            // The whole update, including database work and closing the form, runs synchronously
            // inside the Load event.
            ExtractFileToDirectory(path + @"\download\chekadnew.zip", path + @"\download\chekadnew");

            this.WindowState = FormWindowState.Minimized;
        }
        bool ProgramIsRunning(String FullPath)
        {
            String FilePath = Path.GetDirectoryName(FullPath);
            // For "C:\app\UpdateFensaro.exe" this gives the directory "C:\app" and the process
            // name "updatefensaro".
            String FileName = Path.GetFileNameWithoutExtension(FullPath).ToLower();
            Boolean pathOK = false;
            foreach (System.Diagnostics.Process clsProcess in System.Diagnostics.Process.GetProcessesByName(FileName))
            {
                // Only processes whose image path starts with that directory, ignoring case, are
                // ended; a same-named process elsewhere is left running.
                if (clsProcess.MainModule.FileName.StartsWith(FilePath, StringComparison.InvariantCultureIgnoreCase))
                {
                    pathOK = true;
                    clsProcess.CloseMainWindow();
                    // Kill follows CloseMainWindow immediately, without waiting for the window to
                    // close.
                    clsProcess.Kill();
                }
            }
            // True if at least one matching process was killed.
            return pathOK;
        }

        public void ExtractFileToDirectory(string zipFileName, string extractPath)
        {
            string UpdateFileName = ""; string ProgramFilePath = "";
            string pathCurrentDirectory = Directory.GetCurrentDirectory();
            try
            {
                // A missing or unreadable archive throws into the outer catch, which shows the
                // failure message.
                Ionic.Zip.ZipFile zip = Ionic.Zip.ZipFile.Read(zipFileName);
                
                try
                {

                    // Errors here are ignored; a directory that cannot be created makes ExtractAll
                    // throw instead.
                    Directory.CreateDirectory(extractPath);
                }
                catch { }
                    zip.ExtractAll(extractPath, Ionic.Zip.ExtractExistingFileAction.OverwriteSilently);

                if (Directory.Exists(extractPath))
                {
                    // Directory.GetFiles returns only top-level files, so files inside extracted
                    // subfolders are not copied.
                    string[] fileName = Directory.GetFiles(extractPath);
                    foreach (var f in fileName)
                    {
                        UpdateFileName = Path.GetFileName(f);
                        ProgramFilePath = Path.Combine(pathCurrentDirectory, UpdateFileName);
                        File.Copy(f, ProgramFilePath, true);
                    }
                }

                string NameSever = "", DataBase="",chekeSelected = "";
                try
                {
                   int i=1;
                    foreach (var Line in File.ReadAllLines(path + "\\setting.ini"))
                    {
                        if (i == 1) NameSever = Line.Trim(); 
                        if (i == 2) DataBase = Line.Trim();
                        // i++ is a separate statement, so it runs on every line, not only the
                        // third.
                        if (i == 3) chekeSelected = Line.Trim(); i++;
                    }
                }
                catch
                {

                }

                string User_id, Password;
                User_id = "fensaro";
                Password = "";
                string connection="";
                // Only "1" selects a SQL login to the configured server; any other value,
                // including empty, uses integrated security on the local SQLEXPRESS instance.
                if (chekeSelected == "1")//network
                    connection = "server=" + NameSever + "; database=" + DataBase + " ;user id =" + User_id + " ; password=" + Password + " " ;
                else
                    connection = "server=" + Environment.MachineName + @"\SQLEXPRESS; database=" + DataBase + " ;integrated security=true ";


                System.Data.SqlClient.SqlConnection My_Connection = new System.Data.SqlClient.SqlConnection(connection);
                // If Open fails, Fill tries to open the connection itself and throws into the
                // outer catch when the server is unreachable.
                try { My_Connection.Open(); } catch { } 
                DataTable dt = new DataTable();
                System.Data.SqlClient.SqlDataAdapter da = new System.Data.SqlClient.SqlDataAdapter("select TIdk from shercat  ", My_Connection);
                da.Fill(dt);
                string decrypText = "";
                if (dt.Rows.Count > 0)
                {
                    UpdateFensaroExtract.Encrypt sa = new UpdateFensaroExtract.Encrypt();
                    UpdateFensaroExtract.Form2 form = new UpdateFensaroExtract.Form2();
                    // Only the first row is used; TIdk must hold bytes, which are decoded as UTF-8
                    // into the Form2 title.
                    form.Text = System.Text.Encoding.UTF8.GetString((byte[])dt.Rows[0]["TIdk"]).ToString() ;
                    // All NUL characters are removed before decryption.
                    decrypText = sa.DecryptText(form.Text.Replace("\0", "").Trim(), "<decryption-key>");
                    if (decrypText != "" && decrypText != null)
                    {
                        DataTable dt2 = new DataTable();
                        System.Data.SqlClient.SqlConnection My_Connection2 = new System.Data.SqlClient.SqlConnection("server=" + Properties.Settings.Default.VendorServer + " ; database=FENSARO_Dabirkhane ;user id =FensaroAll ; password=<password> ");
                        try { My_Connection2.Open(); } catch { }
                        System.Data.SqlClient.SqlDataAdapter da2 = new System.Data.SqlClient.SqlDataAdapter("select Version from Table_Version  ", My_Connection2);
                        da2.Fill(dt2);
                        string testKodVesion="";
                        if (dt2.Rows.Count > 0)
                        {
                            testKodVesion = dt2.Rows[0][0].ToString().Trim();
                            System.Data.SqlClient.SqlCommand com = new System.Data.SqlClient.SqlCommand("insert into    Table_MoshtariyanUpdateSoft (Id, DateUpdate, Version) values (@Id, @DateUpdate, @Version)  ", My_Connection2);
                            com.Parameters.AddWithValue("@Id", decrypText);
                            com.Parameters.AddWithValue("@DateUpdate", "" + sa.MiladiToShamsi(DateTime.Now.Year.ToString(), DateTime.Now.Month.ToString(), DateTime.Now.Day.ToString()));
                            com.Parameters.AddWithValue("@Version", testKodVesion);
                            // A failed insert throws into the outer catch, after the program files
                            // have already been replaced.
                            com.ExecuteNonQuery();

                            MessageBox.Show("برنامه آپدیت شد");
                            this.Close();
                            // Returning skips the failure message below.
                            return;
                        }
                    }
                }
                // Reached when the local table has no row, decryption yields nothing, or the
                // vendor table has no version row.
                MessageBox.Show("برنامه آپدیت نشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error);
                this.Close();

            }
            catch
            {
                MessageBox.Show("برنامه آپدیت نشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error);
                this.Close();
            }
        }
    }
}
