// Stand-in for the archiving library's tar and gzip compressor controls. A gzip file holds one
// member per file (each with its name), as gzip allows.
namespace ZTVXControls
{
    using System;
    using System.Collections.Generic;
    using System.IO;
    using System.Runtime.InteropServices;
    using System.Text;
    using ICSharpCode.SharpZipLib.Checksum;
    using ICSharpCode.SharpZipLib.GZip;
    using ICSharpCode.SharpZipLib.Tar;
    using ICSharpCode.SharpZipLib.Zip.Compression;
    using ICSharpCode.SharpZipLib.Zip.Compression.Streams;

    [Guid("4BE2243C-92AC-4A9F-BD5C-065166CBB6BE")]
    public class TarX : Compressor
    {
        /// <summary>Opens a tar, or a gzipped tar (written for CompressMethod cmTarGzip).</summary>
        private static Stream Open(string archive)
        {
            byte[] magic = new byte[2];
            using (FileStream f = File.OpenRead(archive))
            {
                f.Read(magic, 0, 2);
            }
            return magic[0] == GZipConstants.ID1 && magic[1] == GZipConstants.ID2 ? new GZipInputStream(File.OpenRead(archive)) : (Stream)File.OpenRead(archive);
        }

        protected override List<Item> Read(string archive)
        {
            List<Item> items = new List<Item>();
            using (TarInputStream tis = new TarInputStream(Open(archive), Encoding.UTF8))
            {
                for (TarEntry e = tis.GetNextEntry(); e != null; e = tis.GetNextEntry())
                {
                    items.Add(new Item { Name = e.Name, Date = e.ModTime.ToLocalTime(), Size = e.Size });
                }
            }
            return items;
        }

        protected override void Write(string archive, bool exists, HashSet<string> drop, List<Item> adds, Action<Item> added)
        {
            Replace(archive, tmp =>
            {
                using (TarOutputStream tos = new TarOutputStream(CompressMethod == ZTVXSuite.ztvCompressMethod.cmTarGzip ? new GZipOutputStream(File.Create(tmp)) : (Stream)File.Create(tmp), Encoding.UTF8))
                {
                    if (exists)
                    {
                        using (TarInputStream tis = new TarInputStream(Open(archive), Encoding.UTF8))
                        {
                            for (TarEntry e = tis.GetNextEntry(); e != null; e = tis.GetNextEntry())
                            {
                                if (!drop.Contains(e.Name))
                                {
                                    tos.PutNextEntry(e);
                                    tis.CopyEntryContents(tos);
                                    tos.CloseEntry();
                                }
                            }
                        }
                    }
                    foreach (Item item in adds)
                    {
                        TarEntry te = TarEntry.CreateTarEntry(item.Name);
                        te.ModTime = item.Date.ToUniversalTime();
                        te.Size = item.IsDir ? 0 : item.Size;
                        te.TarHeader.TypeFlag = item.IsDir ? TarHeader.LF_DIR : TarHeader.LF_NORMAL;
                        tos.PutNextEntry(te);
                        if (!item.IsDir)
                        {
                            using (Stream s = File.OpenRead(item.Source))
                            {
                                s.CopyTo(tos);
                            }
                        }
                        tos.CloseEntry();
                        added(item);
                    }
                }
            });
        }
    }

    [Guid("7DC6BC68-03A0-4C69-8B66-0A1746E8B6D5")]
    public class GZipX : Compressor
    {
        private class Member : Item
        {
            public int Start, End;
        }

        /// <summary>Finds each member of a gzip file: its name, date, size and byte range.</summary>
        private static List<Member> Members(byte[] data, string archive)
        {
            List<Member> members = new List<Member>();
            int pos = 0;
            while (pos + 18 <= data.Length && data[pos] == GZipConstants.ID1 && data[pos + 1] == GZipConstants.ID2)
            {
                Member m = new Member { Start = pos, Date = new DateTime(1970, 1, 1, 0, 0, 0, DateTimeKind.Utc).AddSeconds(BitConverter.ToUInt32(data, pos + 4)).ToLocalTime() };
                int flags = data[pos + 3];
                pos += 10;
                if ((flags & 4) != 0)
                {
                    pos += 2 + BitConverter.ToUInt16(data, pos);
                }
                m.Name = Path.GetFileNameWithoutExtension(archive);
                if ((flags & 8) != 0)
                {
                    int end = Array.IndexOf(data, (byte)0, pos);
                    m.Name = Encoding.UTF8.GetString(data, pos, end - pos);
                    pos = end + 1;
                }
                if ((flags & 16) != 0)
                {
                    pos = Array.IndexOf(data, (byte)0, pos) + 1;
                }
                pos += (flags & 2) != 0 ? 2 : 0;
                Inflater inflater = new Inflater(true);
                inflater.SetInput(data, pos, data.Length - pos);
                byte[] buffer = new byte[65536];
                while (!inflater.IsFinished && (inflater.Inflate(buffer) > 0 || !inflater.IsNeedingInput))
                {
                }
                m.End = data.Length - inflater.RemainingInput + 8;
                m.Size = BitConverter.ToUInt32(data, m.End - 4);
                members.Add(m);
                pos = m.End;
            }
            return members;
        }

        protected override List<Item> Read(string archive)
        {
            return Members(File.ReadAllBytes(archive), archive).ConvertAll(m => (Item)m);
        }

        protected override void Write(string archive, bool exists, HashSet<string> drop, List<Item> adds, Action<Item> added)
        {
            byte[] old = exists ? File.ReadAllBytes(archive) : new byte[0];
            Replace(archive, tmp =>
            {
                using (FileStream fs = File.Create(tmp))
                {
                    foreach (Member m in Members(old, archive))
                    {
                        if (!drop.Contains(m.Name))
                        {
                            fs.Write(old, m.Start, m.End - m.Start);
                        }
                    }
                    foreach (Item item in adds)
                    {
                        if (!item.IsDir)
                        {
                            WriteMember(fs, item);
                            added(item);
                        }
                    }
                }
            });
        }

        private void WriteMember(Stream fs, Item item)
        {
            byte[] name = Encoding.UTF8.GetBytes(item.Name);
            fs.Write(new byte[] { GZipConstants.ID1, GZipConstants.ID2, 8, 8 }, 0, 4);
            fs.Write(BitConverter.GetBytes((uint)(item.Date.ToUniversalTime() - new DateTime(1970, 1, 1, 0, 0, 0, DateTimeKind.Utc)).TotalSeconds), 0, 4);
            fs.Write(new byte[] { 0, 3 }, 0, 2);
            fs.Write(name, 0, name.Length);
            fs.WriteByte(0);
            Crc32 crc = new Crc32();
            byte[] data = File.ReadAllBytes(item.Source);
            crc.Update(new ArraySegment<byte>(data));
            using (DeflaterOutputStream d = new DeflaterOutputStream(fs, new Deflater(Level, true)) { IsStreamOwner = false })
            {
                d.Write(data, 0, data.Length);
            }
            fs.Write(BitConverter.GetBytes((uint)crc.Value), 0, 4);
            fs.Write(BitConverter.GetBytes((uint)data.Length), 0, 4);
        }
    }
}
