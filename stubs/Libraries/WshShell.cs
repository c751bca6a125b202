// Stands in for the Windows Script Host shell object that CreateObject("WScript.Shell") makes
// (_ArchiveBrowser.CreateShortCut). Mono's CreateObject finds a class by its ProgId in the
// assemblies of the program's folder. Save writes the shortcut as a small desktop-entry text.
using System;
using System.IO;
using System.Runtime.InteropServices;

namespace IWshRuntimeLibrary
{
    [ProgId("WScript.Shell")]
    public class WshShell
    {
        public string SpecialFolders(string name)
        {
            return Environment.GetFolderPath((Environment.SpecialFolder)Enum.Parse(typeof(Environment.SpecialFolder), name, true));
        }

        public WshShortcut CreateShortcut(string path)
        {
            return new WshShortcut { FullName = path };
        }
    }

    public class WshShortcut
    {
        public string FullName { get; set; }
        public string Description { get; set; }
        public string TargetPath { get; set; }
        public int WindowStyle { get; set; }

        public void Save()
        {
            string file = FullName.Replace('\\', '/');
            File.WriteAllText(file, "[Desktop Entry]\nType=Link\nName=" + Path.GetFileNameWithoutExtension(file)
                + "\nComment=" + Description + "\nURL=file://" + TargetPath.Replace('\\', '/')
                + "\nX-WindowStyle=" + WindowStyle + "\n");
        }
    }
}
