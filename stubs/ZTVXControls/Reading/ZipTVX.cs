// Stand-in for the archiving library's browser control: tells an archive's type from its content
// and reports its entries (OnRead per entry, then OnTotals); a damaged archive raises OnCorruptZipHeader.
namespace ZTVXControls
{
    using System;
    using System.Globalization;
    using System.IO;
    using System.Runtime.InteropServices;
    using ZTVXSuite;

    [Guid("2C898BC6-1593-423A-9BCE-E1FD6E945F4B")]
    public class ZipTVX : Control
    {
        private Strings fileSpec = new Strings();
        private Entry current = new Entry { Name = "", Date = DateTime.Now };
        private string archiveFile = "";

        public string ArchiveFile
        {
            get { return archiveFile; }
            set { archiveFile = value; ArcType = Reading.Detect(value); }
        }

        public ztvArcType ArcType { get; set; }

        public StdVCL.IStrings FileSpec { get { return fileSpec; } set { } }

        public bool RecurseDirs { get; set; } = true;

        public bool ShowEmptyDirs { get; set; }

        public string ArchiveComment { get; private set; }

        public int TotalPackedSize { get; private set; }

        public string FileName { get { return current.Name + (current.IsDir ? "\\" : ""); } }

        public string UnpackedSize { get { return current.Size.ToString(); } }

        public string PackedSize { get { return current.Packed.ToString(); } }

        public short Ratio { get { return Reading.Ratio(current.Size, current.Packed); } }

        public DateTime Date { get { return current.Date; } }

        public int ExternalAttr { get { return current.Attr; } }

        public bool Encrypted { get { return current.Encrypted; } }

        public bool IsArcValid(ztvArcType ArcType)
        {
            return ArcType >= ztvArcType.atAce && ArcType != ztvArcType.ztvArcTypeSEA_GLUE;
        }

        public bool GetFileInfo(string FileName)
        {
            return File.Exists(Reading.Local(FileName));
        }

        public string GetFileType(string FileName)
        {
            if (FileName.EndsWith("\\")) return "Directory";
            string ext = Path.GetExtension(FileName.Replace('\\', '/')).TrimStart('.');
            return ext == "" ? "File" : ext.ToUpper(CultureInfo.InvariantCulture) + " File";
        }

        public bool Activate()
        {
            IZipTVXEvents ev = Events<IZipTVXEvents>();
            long size = 0, packed = 0;
            int files = 0;
            ArchiveComment = "";
            if (ev != null) ev.OnActivate();
            if (ArcType == ztvArcType.atBh || ArcType == ztvArcType.atBhExe)
            {
                if (ev != null) ev.OnError(archiveFile, "BlakHole archives are not supported", "", (int)ztvErrorCodes.E_UNKNTYPE);
                if (ev != null) ev.OnDeactivate();
                return false;
            }
            var found = new System.Collections.Generic.List<Entry>();
            try
            {
                Reading.Walk(archiveFile, e => { if ((!e.IsDir || ShowEmptyDirs) && Reading.Matches(fileSpec, e.Name, RecurseDirs)) found.Add(e); });
                if (ArcType == ztvArcType.atZip || ArcType == ztvArcType.atJar)
                {
                    using (var zip = new ICSharpCode.SharpZipLib.Zip.ZipFile(File.OpenRead(Reading.Local(archiveFile))))
                    {
                        ArchiveComment = zip.ZipFileComment == "" || zip.ZipFileComment.EndsWith("\n") ? zip.ZipFileComment : zip.ZipFileComment + "\r\n";
                    }
                }
            }
            catch (Exception)
            {
                bool cancel = false;
                if (ev != null) ev.OnCorruptZipHeader(0, ref cancel);
                if (ev != null) ev.OnDeactivate();
                return false;
            }
            foreach (Entry e in found)
            {
                current = e;
                if (!e.IsDir)
                {
                    files++;
                    size += e.Size;
                    packed += e.Packed;
                }
                if (ev != null) ev.OnRead(0, files);
            }
            TotalPackedSize = (int)packed;
            if (ev != null) ev.OnTotals(size.ToString(), packed.ToString(), Reading.Ratio(size, packed), files);
            if (ev != null) ev.OnDeactivate();
            return true;
        }
    }
}
