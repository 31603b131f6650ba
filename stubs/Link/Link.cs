// Stand-in for the shortcut library (namespace Link) that Fensaro's sign-in form calls to recreate
// its desktop shortcut. Only the members the code calls: AppShortcut.AddLnkShortcut writes a
// freedesktop .desktop file (there is no .lnk shell here); InternetShortcut.Target names the folder.
using System;
using System.Diagnostics;
using System.IO;

namespace Link
{
    public static class InternetShortcut
    {
        public enum PathTo { Desktop, DesktopDirectory, Programs, StartMenu, Startup }

        /// <summary>The folder a shortcut goes to.</summary>
        public static string Target(PathTo where)
        {
            switch (where)
            {
                case PathTo.Programs: return Environment.GetFolderPath(Environment.SpecialFolder.Programs);
                case PathTo.StartMenu: return Environment.GetFolderPath(Environment.SpecialFolder.StartMenu);
                case PathTo.Startup: return Environment.GetFolderPath(Environment.SpecialFolder.Startup);
                default: return Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory);
            }
        }
    }

    public static class AppShortcut
    {
        /// <summary>Writes the shortcut &lt;folder&gt;/&lt;name&gt;.desktop that starts target in workDir.</summary>
        public static string AddLnkShortcut(string name, string target, string workDir, string arguments,
            string hotKey, string iconPath, int iconIndex, ProcessWindowStyle windowStyle, string folder,
            string description)
        {
            Directory.CreateDirectory(folder);
            string file = Path.Combine(folder, name + ".desktop");
            File.WriteAllText(file, "[Desktop Entry]\nType=Application\nName=" + name +
                "\nExec=mono \"" + target.Replace('\\', '/') + "\" " + arguments +
                "\nPath=" + workDir.Replace('\\', '/') + "\nIcon=" + iconPath.Replace('\\', '/') +
                "\nComment=" + description + "\n");
            return file;
        }
    }
}
