// Stand-in for the archiving library's cabinet, LHA and BlakHole compressor controls. Cabinets are
// written by Debian's gcab (none or MSZIP compression); LHA and BlakHole archives cannot be
// written here: those controls raise OnError and write nothing.
namespace ZTVXControls
{
    using System;
    using System.Collections.Generic;
    using System.Diagnostics;
    using System.IO;
    using System.Linq;
    using System.Runtime.InteropServices;
    using ZTVXSuite;

    [Guid("9AE2CCD2-3E5C-474D-8D49-A3759A0D3707")]
    public class MakeCabX : Compressor
    {
        internal static void Gcab(string dir, string args)
        {
            ProcessStartInfo info = new ProcessStartInfo("gcab", args) { WorkingDirectory = dir, UseShellExecute = false, RedirectStandardError = true, RedirectStandardOutput = true };
            using (Process p = Process.Start(info))
            {
                p.StandardOutput.ReadToEnd();
                string error = p.StandardError.ReadToEnd();
                p.WaitForExit();
                if (p.ExitCode != 0)
                {
                    throw new ControlError(E_UNKNOWN, "gcab: " + error.Trim());
                }
            }
        }

        internal static string Quote(string s) { return "\"" + s.Replace("\"", "\\\"") + "\""; }

        /// <summary>Extracts the cabinet into a new temporary folder.</summary>
        private static string Unpack(string archive)
        {
            string dir = Path.Combine(Path.GetTempPath(), "cab" + Guid.NewGuid().ToString("N"));
            Directory.CreateDirectory(dir);
            if (archive != null)
            {
                Gcab(dir, "-x " + Quote(Path.GetFullPath(archive)));
            }
            return dir;
        }

        private static List<Item> Files(string dir)
        {
            return Directory.GetFiles(dir, "*", SearchOption.AllDirectories).Select(f => new Item { Name = f.Substring(dir.Length + 1), Source = f, Date = File.GetLastWriteTime(f), Size = new FileInfo(f).Length }).ToList();
        }

        protected override List<Item> Read(string archive)
        {
            string dir = Unpack(archive);
            try
            {
                return Files(dir);
            }
            finally
            {
                Directory.Delete(dir, true);
            }
        }

        protected override void Write(string archive, bool exists, HashSet<string> drop, List<Item> adds, Action<Item> added)
        {
            if (CompressMethod != ztvCompressMethod.cmStore && CompressMethod != ztvCompressMethod.cmMsZip && CompressMethod != ztvCompressMethod.cmDeflate)
            {
                throw new ControlError(E_UNKNMETH, "Compression method " + CompressMethod + " is not supported");
            }
            string dir = Unpack(exists ? archive : null);
            try
            {
                foreach (string name in drop)
                {
                    File.Delete(Path.Combine(dir, name));
                }
                List<Item> files = adds.Where(i => !i.IsDir).ToList();
                foreach (Item item in files)
                {
                    string to = Path.Combine(dir, item.Name);
                    Directory.CreateDirectory(Path.GetDirectoryName(to));
                    File.Copy(item.Source, to, true);
                    File.SetLastWriteTime(to, item.Date);
                }
                string names = string.Join(" ", Files(dir).Select(f => f.Name).Except(files.Select(f => f.Name)).Concat(files.Select(f => f.Name)).Select(Quote));
                Replace(archive, tmp => Gcab(dir, "-c " + (CompressMethod == ztvCompressMethod.cmStore ? "" : "-z ") + Quote(Path.GetFullPath(tmp)) + " " + names));
                files.ForEach(added);
            }
            finally
            {
                Directory.Delete(dir, true);
            }
        }
    }

    [Guid("978CF7B4-76BA-4691-84C6-FB11432973AE")]
    public class LhaX : Compressor
    {
        protected override string Unsupported { get { return "Creating LHA archives is not supported"; } }
        protected override List<Item> Read(string archive) { throw new NotSupportedException(); }
        protected override void Write(string archive, bool exists, HashSet<string> drop, List<Item> adds, Action<Item> added) { throw new NotSupportedException(); }
    }

    [Guid("85C7C44C-D629-451C-9515-BFAD99CC43C8")]
    public class BlakHoleX : Compressor
    {
        protected override string Unsupported { get { return "Creating BlakHole archives is not supported"; } }
        protected override List<Item> Read(string archive) { throw new NotSupportedException(); }
        protected override void Write(string archive, bool exists, HashSet<string> drop, List<Item> adds, Action<Item> added) { throw new NotSupportedException(); }
    }
}
