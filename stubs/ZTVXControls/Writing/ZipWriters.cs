// Stand-in for the archiving library's zip compressor controls: the zip splitter (zip, with a
// password and split parts), the plain zip control (the encrypted .lse) and the jar control.
namespace ZTVXControls
{
    using System;
    using System.Collections.Generic;
    using System.IO;
    using System.Linq;
    using System.Runtime.InteropServices;
    using ICSharpCode.SharpZipLib.Zip;
    using ZipMethod = ICSharpCode.SharpZipLib.Zip.CompressionMethod;
    using ZTVXSuite;

    [Guid("40BD7B89-D276-4A4D-809B-39884A373585")]
    public class JarX : Compressor
    {
        protected override List<Item> Read(string archive)
        {
            using (ZipFile zf = new ZipFile(archive))
            {
                return zf.Cast<ZipEntry>().Select(e => new Item { Name = e.Name, Date = e.DateTime, Size = e.Size }).ToList();
            }
        }

        /// <summary>AES key size for the encryption asked for: 0 is ZipCrypto, -1 no encryption.</summary>
        protected virtual int Aes { get { return -1; } }

        protected virtual string Pass { get { return null; } }

        protected override void Write(string archive, bool exists, HashSet<string> drop, List<Item> adds, Action<Item> added)
        {
            if (adds.Count == 0)
            {
                using (ZipFile zf = new ZipFile(archive))
                {
                    zf.BeginUpdate();
                    foreach (string name in drop)
                    {
                        zf.Delete(zf.GetEntry(name));
                    }
                    zf.CommitUpdate();
                }
                return;
            }
            int aes = Aes;
            Replace(archive, tmp =>
            {
                using (ZipOutputStream zos = new ZipOutputStream(File.Create(tmp)))
                {
                    zos.Password = aes < 0 ? null : Pass;
                    if (exists)
                    {
                        using (ZipFile zf = new ZipFile(archive))
                        {
                            zf.Password = Pass;
                            foreach (ZipEntry e in zf)
                            {
                                if (!drop.Contains(e.Name))
                                {
                                    using (Stream s = e.IsDirectory ? Stream.Null : zf.GetInputStream(e))
                                    {
                                        Put(zos, new Item { Name = e.Name, Date = e.DateTime, Size = e.Size }, s, e.CompressionMethod == ZipMethod.Stored ? 0 : Level, aes);
                                    }
                                }
                            }
                        }
                    }
                    foreach (Item item in adds)
                    {
                        using (Stream s = item.IsDir ? Stream.Null : File.OpenRead(item.Source))
                        {
                            Put(zos, item, s, Level, aes);
                        }
                        added(item);
                    }
                }
            });
        }

        private static void Put(ZipOutputStream zos, Item item, Stream data, int level, int aes)
        {
            ZipEntry ze = new ZipEntry(item.Name) { DateTime = item.Date, CompressionMethod = level == 0 ? ZipMethod.Stored : ZipMethod.Deflated };
            if (!item.IsDir)
            {
                ze.Size = item.Size;
            }
            if (aes > 0 && !item.IsDir)
            {
                ze.AESKeySize = aes;
            }
            zos.SetLevel(level);
            zos.PutNextEntry(ze);
            data.CopyTo(zos);
            zos.CloseEntry();
        }
    }

    [Guid("6A52FD1E-5D2E-4A91-AADA-7F40D2DCAC06")]
    public class ZipX : JarX
    {
        public string Password { get; set; } = "";
        public ztvEncryptionMethod EncryptionMethodUsed { get; set; }

        protected override string Pass { get { return Password; } }

        protected override int Aes
        {
            get
            {
                if (string.IsNullOrEmpty(Password) || EncryptionMethodUsed == ztvEncryptionMethod.emNone)
                {
                    return -1;
                }
                switch (EncryptionMethodUsed)
                {
                    case ztvEncryptionMethod.emZIP_v2: return 0;
                    case ztvEncryptionMethod.emAES2_128: return 128;
                    case ztvEncryptionMethod.emAES2_256: return 256;
                }
                throw new ControlError(E_UNKNMETH, "Encryption method " + EncryptionMethodUsed + " is not supported");
            }
        }
    }

    [Guid("E5F6FE1C-26B9-4898-B5E2-89F3A4C0CA46")]
    public class ZipSplitterX : ZipX
    {
        public ztvPartType PartType { get; set; } = ztvPartType.ptNoSplit;
        public int PartSize { get; set; }
        public ztvCustomSizeType CustomSizeType { get; set; }

        protected override void Write(string archive, bool exists, HashSet<string> drop, List<Item> adds, Action<Item> added)
        {
            base.Write(archive, exists, drop, adds, added);
            long[] sizes = { 1048576, 1213952, 1457664, 2915328, 100431872, 250331136, 681574400, 734003200 };
            long part = PartType == ztvPartType.ptNoSplit ? 0 : PartType == ztvPartType.ptOtherSize ? PartSize * new[] { 1L, 1024, 1048576 }[(int)CustomSizeType] : sizes[(int)PartType];
            if (part > 0)
            {
                Split(archive, part);
            }
        }

        /// <summary>Cuts the zip into parts name.z01, name.z02 ... name.zip (split-archive layout).</summary>
        private static void Split(string archive, long part)
        {
            byte[] z = File.ReadAllBytes(archive);
            if (z.Length + 4 <= part || part < 64)
            {
                return;
            }
            byte[] s = new byte[z.Length + 4];
            BitConverter.GetBytes(ZipConstants.SpanningSignature).CopyTo(s, 0);
            z.CopyTo(s, 4);
            int eocd = s.Length - ZipConstants.EndOfCentralRecordBaseSize;
            while (BitConverter.ToUInt32(s, eocd) != ZipConstants.EndOfCentralDirectorySignature)
            {
                eocd--;
            }
            List<long> cuts = new List<long>();
            for (long c = part; c < eocd; c += part)
            {
                cuts.Add(c);
            }
            Func<long, int> disk = p => cuts.Count(c => c <= p);
            Func<long, long> rel = p => disk(p) == 0 ? p : p - cuts[disk(p) - 1];
            long cd = BitConverter.ToUInt32(s, eocd + 16) + 4, at = cd;
            int n = BitConverter.ToUInt16(s, eocd + 10), last = 0;
            for (int i = 0; i < n; i++)
            {
                long lh = BitConverter.ToUInt32(s, (int)at + 42) + 4;
                BitConverter.GetBytes((ushort)disk(lh)).CopyTo(s, at + 34);
                BitConverter.GetBytes((uint)rel(lh)).CopyTo(s, at + 42);
                last += disk(at) == cuts.Count ? 1 : 0;
                at += ZipConstants.CentralHeaderBaseSize + BitConverter.ToUInt16(s, (int)at + 28) + BitConverter.ToUInt16(s, (int)at + 30) + BitConverter.ToUInt16(s, (int)at + 32);
            }
            BitConverter.GetBytes((ushort)cuts.Count).CopyTo(s, eocd + 4);
            BitConverter.GetBytes((ushort)disk(cd)).CopyTo(s, eocd + 6);
            BitConverter.GetBytes((ushort)last).CopyTo(s, eocd + 8);
            BitConverter.GetBytes((uint)rel(cd)).CopyTo(s, eocd + 16);
            string stem = archive.Substring(0, archive.Length - Path.GetExtension(archive).Length);
            for (int d = 0; d <= cuts.Count; d++)
            {
                long from = d == 0 ? 0 : cuts[d - 1], to = d < cuts.Count ? cuts[d] : s.Length;
                using (FileStream f = File.Create(d < cuts.Count ? stem + ".z" + (d + 1).ToString("00") : archive))
                {
                    f.Write(s, (int)from, (int)(to - from));
                }
            }
        }
    }
}
