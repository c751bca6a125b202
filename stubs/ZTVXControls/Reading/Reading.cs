// Stand-in for the archiving library's reading core: finds an archive's type from its content and
// walks its entries with SharpZipLib (zip), SharpCompress (rar, 7z, tar, gzip, ace, arc, arj) or
// Debian's lsar/unar (lha, lzh, cab, zoo, arj, and what SharpCompress cannot read).
namespace ZTVXControls
{
    using System;
    using System.Collections.Generic;
    using System.Diagnostics;
    using System.IO;
    using System.Linq;
    using System.Runtime.Serialization.Json;
    using System.Text;
    using System.Text.RegularExpressions;
    using System.Xml;
    using System.Xml.Linq;
    using ICSharpCode.SharpZipLib.GZip;
    using ICSharpCode.SharpZipLib.Zip;
    using SharpCompress.Readers;
    using ReaderOptions = SharpCompress.Readers.ReaderOptions;
    using ZTVXSuite;

    /// <summary>One archive entry; Name uses '\' between folders. Open(password) gives its data while the walk is on it.</summary>
    internal sealed class Entry
    {
        public string Name;
        public bool IsDir;
        public bool Encrypted;
        public long Size;
        public long Packed;
        public DateTime Date;
        public int Attr;
        public Func<string, Stream> Open;
    }

    internal static class Reading
    {
        /// <summary>A Windows path as this system names it; like Windows, trailing dots and spaces of a name are dropped.</summary>
        public static string Local(string path)
        {
            string[] parts = (path ?? "").Split('\\', '/');
            for (int i = 0; i < parts.Length; i++)
            {
                if (parts[i] != "." && parts[i] != "..") parts[i] = parts[i].TrimEnd('.', ' ');
            }
            return string.Join("/", parts);
        }

        public static ztvArcType Detect(string file)
        {
            string path = Local(file);
            if (!File.Exists(path)) return ztvArcType.atFileOpenErr;
            byte[] b = new byte[512];
            int n;
            using (FileStream s = File.OpenRead(path)) n = s.Read(b, 0, b.Length);
            string head = Encoding.ASCII.GetString(b, 0, n);
            string ext = Path.GetExtension(path).ToLowerInvariant();
            if (head.StartsWith("PK\x03\x04") || head.StartsWith("PK\x05\x06") || head.StartsWith("PK\x07\x08")) return ext == ".jar" ? ztvArcType.atJar : ztvArcType.atZip;
            if (head.StartsWith("Rar!\x1a\x07")) return ztvArcType.atRar;
            if (head.StartsWith("MSCF")) return ztvArcType.atCab;
            if (n > 1 && b[0] == GZipConstants.ID1 && b[1] == GZipConstants.ID2) return ztvArcType.atGZip;
            if (n > 1 && b[0] == 0x60 && b[1] == 0xea) return ztvArcType.atArj;
            if (n > 13 && head.Substring(7, 7) == "**ACE**") return ztvArcType.atAce;
            if (n > 6 && Regex.IsMatch(head.Substring(2, 5), @"^-l[hz][0-9a-z ]-$")) return ext == ".lzh" ? ztvArcType.atLzh : ztvArcType.atLha;
            if (n > 23 && head.StartsWith("ZOO ") && BitConverter.ToUInt32(b, 20) == 0xFDC4A7DC) return ztvArcType.atZoo;
            if (n > 262 && head.Substring(257, 5) == "ustar") return ztvArcType.atTar;
            if (n > 1 && b[0] == 0x1a && b[1] > 0 && b[1] < 12 && ext == ".arc") return ztvArcType.atArc;
            if (ext == ".bh") return ztvArcType.atBh;
            return ztvArcType.atNA;
        }

        /// <summary>Calls each for every entry, in stored order. Throws when the archive cannot be read.</summary>
        public static void Walk(string file, Action<Entry> each)
        {
            string path = Local(file);
            ztvArcType type = Detect(file);
            if (type == ztvArcType.atZip || type == ztvArcType.atJar)
            {
                WalkZip(path, each);
            }
            else if (type == ztvArcType.atCab || type == ztvArcType.atLha || type == ztvArcType.atLzh || type == ztvArcType.atZoo || type == ztvArcType.atArj)
            {
                WalkUnar(path, each);
            }
            else
            {
                List<Entry> done = new List<Entry>();
                try
                {
                    WalkReader(path, e => { done.Add(e); each(e); });
                }
                catch (Exception)
                {
                    if (done.Count > 0) throw;
                    WalkUnar(path, each);
                }
            }
        }

        private static void WalkZip(string path, Action<Entry> each)
        {
            using (ZipFile zip = new ZipFile(File.OpenRead(path)))
            {
                foreach (ZipEntry ze in zip)
                {
                    each(new Entry
                    {
                        Name = ze.Name.Replace('/', '\\').TrimEnd('\\'),
                        IsDir = ze.IsDirectory,
                        Encrypted = ze.IsCrypted,
                        Size = ze.Size,
                        Packed = ze.CompressedSize,
                        Date = ze.DateTime,
                        Attr = (ze.ExternalFileAttributes & 0x27) | (ze.IsDirectory ? 0x10 : 0),
                        Open = pwd => { zip.Password = pwd; return zip.GetInputStream(ze); }
                    });
                }
            }
        }

        private static void WalkReader(string path, Action<Entry> each)
        {
            using (Stream s = File.OpenRead(path))
            using (IReader r = ReaderFactory.Open(s, new ReaderOptions()))
            {
                int index = 0;
                while (r.MoveToNextEntry())
                {
                    SharpCompress.Common.IEntry e = r.Entry;
                    string key = e.Key ?? Path.GetFileNameWithoutExtension(path);
                    int at = index++;
                    each(new Entry
                    {
                        Name = key.Replace('/', '\\').TrimEnd('\\'),
                        IsDir = e.IsDirectory,
                        Encrypted = e.IsEncrypted,
                        Size = r.ArchiveType == SharpCompress.Common.ArchiveType.GZip ? GZipSize(path) : e.Size,
                        Packed = r.ArchiveType == SharpCompress.Common.ArchiveType.GZip ? new FileInfo(path).Length : e.CompressedSize > 0 && r.ArchiveType != SharpCompress.Common.ArchiveType.Tar ? e.CompressedSize : e.Size,
                        Date = e.LastModifiedTime ?? File.GetLastWriteTime(path),
                        Attr = e.IsDirectory ? 0x10 : 0x20,
                        Open = pwd => e.IsEncrypted ? Reopen(path, at, pwd) : r.OpenEntryStream()
                    });
                }
            }
        }

        /// <summary>A gzip member's size, from its trailer.</summary>
        private static long GZipSize(string path)
        {
            byte[] b = File.ReadAllBytes(path);
            return BitConverter.ToUInt32(b, b.Length - 4);
        }

        /// <summary>An encrypted entry's data: the archive is read again with the password.</summary>
        private static Stream Reopen(string path, int index, string pwd)
        {
            IReader r = ReaderFactory.Open(File.OpenRead(path), new ReaderOptions { Password = pwd });
            for (int i = 0; i <= index; i++) r.MoveToNextEntry();
            MemoryStream m = new MemoryStream();
            using (r)
            using (Stream data = r.OpenEntryStream()) data.CopyTo(m);
            m.Position = 0;
            return m;
        }

        private static void WalkUnar(string path, Action<Entry> each)
        {
            string json = Run("lsar", "-j", path);
            XElement root = XElement.Load(JsonReaderWriterFactory.CreateJsonReader(Encoding.UTF8.GetBytes(json), XmlDictionaryReaderQuotas.Max));
            XElement list = root.Element("lsarContents");
            if (list == null) throw new InvalidDataException("Cannot read " + path);
            foreach (XElement x in list.Elements())
            {
                Func<string, string> v = k => (string)x.Element(k);
                string index = v("XADIndex");
                string name = v("XADFileName") ?? "";
                DateTime date;
                DateTime.TryParse(v("XADLastModificationDate") ?? "", out date);
                each(new Entry
                {
                    Name = name.Replace('/', '\\').TrimEnd('\\'),
                    IsDir = v("XADIsDirectory") == "1",
                    Encrypted = v("XADIsEncrypted") == "1",
                    Size = long.Parse(v("XADFileSize") ?? "0"),
                    Packed = long.Parse(v("XADCompressedSize") ?? v("XADFileSize") ?? "0"),
                    Date = date,
                    Attr = v("XADIsDirectory") == "1" ? 0x10 : 0x20,
                    Open = pwd =>
                    {
                        string tmp = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName());
                        Directory.CreateDirectory(tmp);
                        try
                        {
                            List<string> args = new List<string> { "-q", "-f", "-D", "-o", tmp, "-i" };
                            if (!string.IsNullOrEmpty(pwd)) args.AddRange(new[] { "-p", pwd });
                            args.AddRange(new[] { path, index });
                            Run("unar", args.ToArray());
                            string got = Directory.GetFiles(tmp, "*", SearchOption.AllDirectories).FirstOrDefault();
                            if (got == null) throw new InvalidDataException("Cannot extract " + name);
                            return new MemoryStream(File.ReadAllBytes(got));
                        }
                        finally
                        {
                            Directory.Delete(tmp, true);
                        }
                    }
                });
            }
        }

        private static string Run(string program, params string[] args)
        {
            ProcessStartInfo info = new ProcessStartInfo(program, string.Join(" ", args.Select(a => "\"" + a.Replace("\\", "\\\\").Replace("\"", "\\\"") + "\"")))
            {
                UseShellExecute = false,
                RedirectStandardOutput = true,
                RedirectStandardError = true,
                StandardOutputEncoding = Encoding.UTF8
            };
            using (Process p = Process.Start(info))
            {
                string output = p.StandardOutput.ReadToEnd();
                p.StandardError.ReadToEnd();
                p.WaitForExit();
                if (p.ExitCode != 0) throw new InvalidDataException(program + " failed on " + args.Last());
                return output;
            }
        }

        /// <summary>Windows wildcard match of a name against a mask ("*.*" takes names without a dot too).</summary>
        public static bool Like(string name, string mask)
        {
            if (mask == "*.*" || mask == "*") return true;
            string re = "^" + Regex.Escape(mask).Replace("\\*", ".*").Replace("\\?", ".") + "$";
            return Regex.IsMatch(name, re, RegexOptions.IgnoreCase);
        }

        /// <summary>Whether an entry is taken by a FileSpec list (empty takes all). A spec with folders matches from the root;
        /// one without matches the file name, at any depth when recursing.</summary>
        public static bool Matches(IList<string> specs, string name, bool recurse)
        {
            if (specs.Count == 0) return true;
            string[] parts = name.Split('\\');
            foreach (string raw in specs)
            {
                string spec = (raw ?? "").Replace('/', '\\');
                if (spec == "") continue;
                int cut = spec.LastIndexOf('\\');
                if (cut >= 0)
                {
                    string folder = spec.Substring(0, cut + 1);
                    if (name.StartsWith(folder, StringComparison.OrdinalIgnoreCase) && (recurse || name.IndexOf('\\', folder.Length) < 0) && Like(parts.Last(), spec.Substring(cut + 1))) return true;
                }
                else if ((recurse || parts.Length == 1) && Like(parts.Last(), spec))
                {
                    return true;
                }
            }
            return false;
        }

        public static short Ratio(long size, long packed)
        {
            return size <= 0 || packed >= size ? (short)0 : (short)(100 - packed * 100 / size);
        }
    }
}
