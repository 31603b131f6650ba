/*
 * Builds a throwaway program folder with an old executable, a three-line settings file and an
 * update zip under download. It then runs the form's extraction with the working directory set to
 * that folder, while a timer closes any modal form. The asserts expect top-level archive files
 * written over the program folder, and the font subfolder kept only in the extract folder.
 */
using System;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using Xunit;

public class ExtractTests
{
    // The job ends in a message box; this closes it as a person would.
    static void CloseDialogs()
    {
        var timer = new Timer { Interval = 200 };
        timer.Tick += (s, e) =>
        {
            // ToList copies the modal forms first, because closing a form changes
            // Application.OpenForms during the loop.
            foreach (var f in Application.OpenForms.Cast<Form>().Where(f => f.Modal).ToList()) f.Close();
        };
        timer.Start();
    }

    [Fact]
    public void UpdateArchiveIsExtractedOverTheProgramFolder()
    {
        string dir = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"));
        Directory.CreateDirectory(Path.Combine(dir, "download"));
        File.WriteAllText(Path.Combine(dir, "Fensaro.exe"), "old");
        File.WriteAllLines(Path.Combine(dir, "setting.ini"), new[] { "127.0.0.1", "Fensaro_Sys", "1" });
        using (var zip = new Ionic.Zip.ZipFile())
        {
            zip.AddEntry("Fensaro.exe", "new");
            zip.AddEntry("calriro.exe", "calriro");
            zip.AddEntry("font/b.ttf", "font");
            zip.Save(Path.Combine(dir, "download", "chekadnew.zip"));
        }
        // The old working directory is restored in finally, so a failing extraction does not leave
        // later tests running inside the temp folder.
        string before = Environment.CurrentDirectory;
        Environment.CurrentDirectory = dir;
        try
        {
            var form = new UpdateFensaroExtract.Form1 { path = dir };
            CloseDialogs();
            form.ExtractFileToDirectory(Path.Combine(dir, "download", "chekadnew.zip"), Path.Combine(dir, "download", "chekadnew"));
        }
        finally { Environment.CurrentDirectory = before; }
        Assert.Equal("new", File.ReadAllText(Path.Combine(dir, "Fensaro.exe")));
        Assert.Equal("calriro", File.ReadAllText(Path.Combine(dir, "calriro.exe")));
        Assert.True(File.Exists(Path.Combine(dir, "download", "chekadnew", "font", "b.ttf")));
        Assert.False(Directory.Exists(Path.Combine(dir, "font")));
    }
}
