// Stand-in for the archiving library's split-archive joiner: joins the parts of a split zip
// (name.z01, name.z02 ... name.zip, as the zip splitter writes them) back into one zip, turning the
// per-part offsets of the central directory into plain ones.
namespace ZTVXControls.Tools
{
    using System;
    using System.Collections.Generic;
    using System.IO;
    using System.Runtime.InteropServices;
    using System.Text.RegularExpressions;
    using ICSharpCode.SharpZipLib.Zip;
    using ZTVXSuite;

    [Guid("29FFCDD5-17AA-443D-BA69-BAE29D056DB7")]
    public class ZipSplitGlueX : Control
    {
        public ztvArcType ArcType { get; set; }

        public string ArchiveFile { get; set; }

        public string OutArchiveFile { get; set; }

        public string GetZtvStr(int Code)
        {
            return ToolKit.ZtvStr(Code);
        }

        private int Fail(string fileName, ztvErrorCodes code, string message)
        {
            Events<IZipSplitGlueXEvents>()?.OnError(fileName, message ?? ToolKit.ZtvStr((int)code), "", (int)code);
            return (int)code;
        }

        private static int EndRecord(byte[] s)
        {
            for (int at = s.Length - ZipConstants.EndOfCentralRecordBaseSize; at >= 0 && at >= s.Length - ZipConstants.EndOfCentralRecordBaseSize - 65535; at--)
            {
                if (BitConverter.ToUInt32(s, at) == ZipConstants.EndOfCentralDirectorySignature)
                {
                    return at;
                }
            }
            return -1;
        }

        public int GlueArchive()
        {
            var ev = Events<IZipSplitGlueXEvents>();
            ev?.OnActivate();
            try
            {
                string stem = ArchiveFile.Substring(0, ArchiveFile.Length - Path.GetExtension(ArchiveFile).Length);
                string last = Reading.Local(Regex.IsMatch(Path.GetExtension(ArchiveFile), @"^\.[zZ]\d\d$") ? stem + ".zip" : ArchiveFile);
                if (!File.Exists(last))
                {
                    return Fail(ArchiveFile, ztvErrorCodes.E_FILENOTFOUND, null);
                }
                byte[] tail = File.ReadAllBytes(last);
                int eocd = EndRecord(tail);
                if (eocd < 0)
                {
                    return Fail(ArchiveFile, ztvErrorCodes.E_INVALIDARC, null);
                }
                ev?.OnGetFileCount(BitConverter.ToUInt16(tail, eocd + 10));
                var parts = new List<byte[]>();
                for (int d = 1; d <= BitConverter.ToUInt16(tail, eocd + 4); d++)
                {
                    string volume = stem + ".z" + d.ToString("00");
                    bool cancel = false;
                    ev?.OnNextVolume(ref volume, d, File.Exists(Reading.Local(volume)), ref cancel);
                    while (!cancel && !File.Exists(Reading.Local(volume)))
                    {
                        ev?.OnNextVolume(ref volume, d, false, ref cancel);
                        cancel |= ev == null;
                    }
                    if (cancel)
                    {
                        return Fail(volume, ztvErrorCodes.E_USERCANCEL, null);
                    }
                    parts.Add(File.ReadAllBytes(Reading.Local(volume)));
                }
                parts.Add(tail);
                string output = Reading.Local(OutArchiveFile);
                if (File.Exists(output))
                {
                    ztvOverwriteMode mode = ztvOverwriteMode.omOverwrite;
                    ev?.OnFileExists(OutArchiveFile, File.GetLastWriteTime(output), ref mode);
                    if (mode != ztvOverwriteMode.omOverwrite)
                    {
                        return 0;
                    }
                }
                using (var s = new MemoryStream())
                {
                    var starts = new List<long>();
                    foreach (byte[] part in parts)
                    {
                        starts.Add(s.Length);
                        s.Write(part, 0, part.Length);
                    }
                    byte[] z = s.ToArray();
                    int skip = BitConverter.ToUInt32(z, 0) == ZipConstants.SpanningSignature ? 4 : 0;
                    if (parts.Count > 1 || skip > 0)
                    {
                        eocd += (int)starts[parts.Count - 1];
                        Func<int, int, uint> absolute = (disk, offset) => (uint)(starts[disk] + offset - skip);
                        int at = (int)absolute(BitConverter.ToUInt16(z, eocd + 6), (int)BitConverter.ToUInt32(z, eocd + 16)) + skip;
                        for (int i = 0; i < BitConverter.ToUInt16(z, eocd + 10); i++)
                        {
                            BitConverter.GetBytes(absolute(BitConverter.ToUInt16(z, at + 34), (int)BitConverter.ToUInt32(z, at + 42))).CopyTo(z, at + 42);
                            BitConverter.GetBytes((ushort)0).CopyTo(z, at + 34);
                            at += ZipConstants.CentralHeaderBaseSize + BitConverter.ToUInt16(z, at + 28) + BitConverter.ToUInt16(z, at + 30) + BitConverter.ToUInt16(z, at + 32);
                        }
                        BitConverter.GetBytes(absolute(BitConverter.ToUInt16(z, eocd + 6), (int)BitConverter.ToUInt32(z, eocd + 16))).CopyTo(z, eocd + 16);
                        BitConverter.GetBytes(0).CopyTo(z, eocd + 4);
                        BitConverter.GetBytes(BitConverter.ToUInt16(z, eocd + 10)).CopyTo(z, eocd + 8);
                    }
                    using (Stream f = File.Create(output))
                    {
                        f.Write(z, skip, z.Length - skip);
                    }
                }
                return 0;
            }
            catch (Exception e) when (e is IOException || e is UnauthorizedAccessException || e is ArgumentException)
            {
                return Fail(OutArchiveFile, ztvErrorCodes.E_FCREATE, e.Message);
            }
            finally
            {
                ev?.OnDeactivate();
            }
        }
    }
}
