// Stand-in for the archiving library's compressor controls: the members they share. Switch 0 adds
// the FileSpec files to the archive (creating it), Switch 3 deletes the FileSpec entries from it;
// each format class reads and writes its own archives.
namespace ZTVXControls
{
    using System;
    using System.Collections.Generic;
    using System.IO;
    using System.Linq;
    using System.Reflection;
    using System.Text.RegularExpressions;
    using ZTVXSuite;

    public abstract class Compressor : Control
    {
        protected const int E_FILENOTFOUND = (int)ztvErrorCodes.E_FILENOTFOUND, E_NOTHINGTODO = (int)ztvErrorCodes.E_NOTHINGTODO, E_UNKNMETH = (int)ztvErrorCodes.E_UNKNMETH, E_UNKNTYPE = (int)ztvErrorCodes.E_UNKNTYPE, E_UNKNOWN = (int)ztvErrorCodes.E_UNKNOWN;
        private readonly Strings fileSpec = new Strings(), excludeSpec = new Strings();
        private readonly bool[] attr = { true, true, true, true, true, true, true, true, true }, attrEx = new bool[9];

        public StdVCL.IStrings FileSpec { get { return fileSpec; } }
        public StdVCL.IStrings ExcludeSpec { get { return excludeSpec; } }
        public string ArchiveFile { get; set; }
        public ztvSwitch Switch { get; set; }
        public bool RecurseDirs { get; set; } = true;
        public ztvStoredDirNames StoredDirNames { get; set; } = ztvStoredDirNames.sdRelative;
        public ztvCompressMethod CompressMethod { get; set; } = ztvCompressMethod.cmDeflate;
        public ztvDeflateType DeflateType { get; set; } = ztvDeflateType.dtDeflateN;
        public ztvDateAttribute DateAttribute { get; set; }
        public bool StoreEmptySubDirs { get; set; }
        public bool IncludeHiddenDirs { get; set; }
        public bool TranslateOemChar { get; set; }
        public ztvCompressionMethod CompressionMethod { get; set; }
        public ztvDeleteOptions DeleteOptions { get; set; }

        public void SetAttributeState(ztvFileAttr Attr, bool Value) { attr[(int)Attr] = Value; }
        public void SetAttributeExState(ztvFileAttr Attr, bool Value) { attrEx[(int)Attr] = Value; }

        /// <summary>An archive entry, or a file or folder to add: Name is the stored name ('/').</summary>
        protected class Item
        {
            public string Name, Source;
            public DateTime Date;
            public long Size;
            public bool IsDir { get { return Name.EndsWith("/"); } }
        }

        protected internal class ControlError : Exception
        {
            public readonly int Code;
            public ControlError(int code, string message) : base(message) { Code = code; }
        }

        /// <summary>Non-null for a format this stand-in cannot write.</summary>
        protected virtual string Unsupported { get { return null; } }

        protected abstract List<Item> Read(string archive);

        /// <summary>Writes the archive: the existing entries not in drop, then adds (calling added after each).</summary>
        protected abstract void Write(string archive, bool exists, HashSet<string> drop, List<Item> adds, Action<Item> added);

        protected int Level { get { return CompressMethod == ztvCompressMethod.cmStore ? 0 : new[] { 1, 3, 6, 9 }[(int)DeflateType]; } }

        public int Compress()
        {
            int count = 0;
            Raise("OnActivate");
            try
            {
                if (Unsupported != null)
                {
                    throw new ControlError(E_UNKNTYPE, Unsupported);
                }
                count = Switch == ztvSwitch.swDelete ? Delete(Reading.Local(ArchiveFile)) : Add(Reading.Local(ArchiveFile));
            }
            catch (Exception e)
            {
                ControlError c = e as ControlError;
                Error(ArchiveFile, e.Message, c != null ? c.Code : E_UNKNOWN);
            }
            Raise("OnDeactivate");
            return count;
        }

        private int Add(string archive)
        {
            bool exists = File.Exists(archive);
            DateTime oldDate = exists ? File.GetLastWriteTime(archive) : DateTime.Now;
            List<Item> existing = exists ? Read(archive) : new List<Item>();
            List<Item> items = Collect(), adds = new List<Item>();
            HashSet<string> drop = new HashSet<string>();
            for (int i = 0; i < items.Count; i++)
            {
                Item item = items[i];
                object[] begin = { Win(item.Name), i + 1, true };
                Raise("OnBegin", begin);
                if (!(bool)begin[2])
                {
                    continue;
                }
                Item old = existing.FirstOrDefault(e => e.Name == item.Name);
                if (old != null)
                {
                    object[] replace = ReplaceArgs(old, item);
                    Raise("OnReplaceFile", replace);
                    if (!(bool)replace[replace.Length - 1])
                    {
                        continue;
                    }
                    drop.Add(old.Name);
                }
                adds.Add(item);
            }
            if (adds.Count == 0)
            {
                throw new ControlError(E_NOTHINGTODO, "Nothing to do: no file was added");
            }
            int count = 0;
            Write(archive, exists, drop, adds, item =>
            {
                count++;
                Raise("OnProgress", (short)100, (short)(count * 100 / adds.Count));
                Raise("OnRead", File.Exists(archive + ".tmp") ? (int)new FileInfo(archive + ".tmp").Length : 0, count - 1);
                Raise("OnEnd", Win(item.Name), true);
            });
            if (DateAttribute == ztvDateAttribute.daFileDate && exists)
            {
                File.SetLastWriteTime(archive, oldDate);
            }
            else if (DateAttribute == ztvDateAttribute.daMaxFileDate)
            {
                File.SetLastWriteTime(archive, Read(archive).Max(e => e.Date));
            }
            return count;
        }

        private int Delete(string archive)
        {
            if (!File.Exists(archive))
            {
                throw new ControlError(E_FILENOTFOUND, "Archive not found");
            }
            List<Item> existing = Read(archive);
            HashSet<string> drop = new HashSet<string>();
            foreach (string spec in fileSpec)
            {
                Regex mask = Mask(spec);
                foreach (Item e in existing)
                {
                    string name = Win(e.Name).TrimEnd('\\');
                    if (spec.IndexOf('\\') < 0 && RecurseDirs)
                    {
                        name = name.Substring(name.LastIndexOf('\\') + 1);
                    }
                    // A folder's own entry goes with the files it holds ("docs\*.*" takes "docs\").
                    if ((mask.IsMatch(name) || (e.IsDir && mask.IsMatch(name + "\\"))) && drop.Add(e.Name))
                    {
                        Raise("OnDeleteFile", Win(e.Name), drop.Count, existing.Count);
                    }
                }
            }
            if (drop.Count > 0)
            {
                Write(archive, true, drop, new List<Item>(), _ => { });
            }
            return drop.Count;
        }

        /// <summary>The files and folders FileSpec names, filtered by ExcludeSpec and the attribute states.</summary>
        private List<Item> Collect()
        {
            List<Item> items = new List<Item>();
            foreach (string spec in fileSpec)
            {
                string path = Reading.Local(spec), dir = path, mask = "*";
                if (!Directory.Exists(path))
                {
                    dir = Path.GetDirectoryName(path);
                    mask = Path.GetFileName(path);
                }
                if (!Directory.Exists(dir) || (mask.IndexOfAny(new[] { '*', '?' }) < 0 && !File.Exists(path)))
                {
                    Error(spec, "File not found", E_FILENOTFOUND);
                    continue;
                }
                Walk(dir, dir, Mask(mask), mask.IndexOfAny(new[] { '*', '?' }) >= 0, items);
            }
            return items.GroupBy(i => i.Name).Select(g => g.Last()).ToList();
        }

        private void Walk(string root, string dir, Regex mask, bool wild, List<Item> items)
        {
            foreach (string file in Directory.GetFiles(dir).OrderBy(f => f))
            {
                if (mask.IsMatch(Path.GetFileName(file)) && Allowed(file))
                {
                    items.Add(new Item { Name = Stored(root, file, wild), Source = file, Date = File.GetLastWriteTime(file), Size = new FileInfo(file).Length });
                }
            }
            if (!RecurseDirs || !wild)
            {
                return;
            }
            foreach (string sub in Directory.GetDirectories(dir).OrderBy(d => d))
            {
                if (!IncludeHiddenDirs && Hidden(sub))
                {
                    continue;
                }
                if (StoreEmptySubDirs && StoredDirNames != ztvStoredDirNames.sdNone && !Directory.EnumerateFileSystemEntries(sub).Any())
                {
                    items.Add(new Item { Name = Stored(root, sub, wild) + "/", Source = sub, Date = Directory.GetLastWriteTime(sub) });
                }
                Walk(root, sub, mask, wild, items);
            }
        }

        private string Stored(string root, string path, bool wild)
        {
            root = root.TrimEnd('/');
            string rel = path.Substring(root.Length + 1);
            switch (StoredDirNames)
            {
                case ztvStoredDirNames.sdNone:
                    return Path.GetFileName(path);
                case ztvStoredDirNames.sdAbsolute:
                case ztvStoredDirNames.sdAbsoluteNoDrv:
                case ztvStoredDirNames.sdAbsoluteNoRoot:
                    return path.TrimStart('/');
                case ztvStoredDirNames.sdRelative:
                    return rel;
                default:
                    return wild && root.Length > 0 ? Path.GetFileName(root) + "/" + rel : rel;
            }
        }

        private static bool Hidden(string path)
        {
            return Path.GetFileName(path).StartsWith(".") || (File.GetAttributes(path) & FileAttributes.Hidden) != 0;
        }

        private bool Allowed(string file)
        {
            FileAttributes a = File.GetAttributes(file);
            List<ztvFileAttr> has = new List<ztvFileAttr>();
            if ((a & FileAttributes.ReadOnly) != 0) has.Add(ztvFileAttr.fsReadOnly);
            if (Hidden(file)) has.Add(ztvFileAttr.fsHidden);
            if ((a & FileAttributes.System) != 0) has.Add(ztvFileAttr.fsSysFile);
            if ((a & FileAttributes.Archive) != 0) has.Add(ztvFileAttr.fsArchive);
            if (has.Count == 0) has.Add(ztvFileAttr.fsZeroAttr);
            if (has.Any(f => attrEx[(int)f] || !attr[(int)f]))
            {
                return false;
            }
            return !excludeSpec.Any(x => Mask(x).IsMatch(Path.GetFileName(file)) || Mask(x).IsMatch(Win(file)));
        }

        /// <summary>A Windows file mask (*.* matches every name) as a case-insensitive regex.</summary>
        protected static Regex Mask(string mask)
        {
            string m = mask.Replace("*.*", "*");
            return new Regex("^" + Regex.Escape(m).Replace(@"\*", ".*").Replace(@"\?", ".") + "$", RegexOptions.IgnoreCase);
        }

        protected static string Win(string name) { return name.Replace('/', '\\'); }

        protected virtual object[] ReplaceArgs(Item old, Item item)
        {
            return new object[] { Win(old.Name), Win(item.Source), old.Date, item.Date, old.Size.ToString(), item.Size.ToString(), 0, 0, false };
        }

        protected virtual void Error(string fileName, string message, int code)
        {
            Raise("OnError", fileName, message, "", code);
        }

        /// <summary>Raises an event on the sink through the control's event interface.</summary>
        protected bool Raise(string name, params object[] args)
        {
            Type events = Sink == null ? null : Sink.GetType().GetInterfaces().FirstOrDefault(t => t.Name == "I" + GetType().Name + "Events");
            MethodInfo method = events == null ? null : events.GetMethod(name);
            if (method == null || method.GetParameters().Length != args.Length)
            {
                return false;
            }
            try
            {
                method.Invoke(Sink, args);
            }
            catch (TargetInvocationException e)
            {
                System.Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(e.InnerException).Throw();
            }
            return true;
        }

        /// <summary>Writes to archive.tmp and puts it in place of the archive once complete.</summary>
        protected static void Replace(string archive, Action<string> write)
        {
            string tmp = archive + ".tmp";
            try
            {
                write(tmp);
                File.Delete(archive);
                File.Move(tmp, archive);
            }
            finally
            {
                File.Delete(tmp);
            }
        }
    }
}
