// Stand-in for the archiving library's encoder control: writes a file UU- or XX-encoded
// (CompressMethod cmUUEncode / cmXXEncode), optionally with its decode table, split into volumes of
// KBytesPerVolume kB (name.uue, name.u02, name.u03 ...; XX: name.xxe, name.x02 ...) where set.
namespace ZTVXControls.Tools
{
    using System;
    using System.Collections.Generic;
    using System.IO;
    using System.Runtime.InteropServices;
    using System.Text;
    using ZTVXSuite;

    [Guid("CE786C90-E0F1-46A5-9258-4D4495D55F6F")]
    public class UUEncodeX : Control
    {
        private const string UU = "`!\"#$%&'()*+,-./0123456789:;<=>?@ABCDEFGHIJKLMNOPQRSTUVWXYZ[\\]^_";
        private const string XX = "+-0123456789ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmnopqrstuvwxyz";

        public string ArchiveFile { get; set; }

        public string OutFileName { get; set; }

        public ztvCompressMethod CompressMethod { get; set; } = ztvCompressMethod.cmUUEncode;

        public int KBytesPerVolume { get; set; }

        public bool WriteTableToFile { get; set; }

        public int Compress()
        {
            var ev = Events<IUUEncodeXEvents>();
            string source = Reading.Local(ArchiveFile), target = Reading.Local(OutFileName);
            ev?.OnActivate();
            try
            {
                if (CompressMethod != ztvCompressMethod.cmUUEncode && CompressMethod != ztvCompressMethod.cmXXEncode)
                {
                    ev?.OnError(OutFileName, "Compress method " + CompressMethod, "", (int)ztvErrorCodes.E_UNKNMETH);
                    return 0;
                }
                if (!File.Exists(source))
                {
                    ev?.OnError(ArchiveFile, ToolKit.ZtvStr((int)ztvErrorCodes.E_FILENOTFOUND), "", (int)ztvErrorCodes.E_FILENOTFOUND);
                    return 0;
                }
                string table = CompressMethod == ztvCompressMethod.cmUUEncode ? UU : XX;
                bool extract = true;
                ev?.OnBegin(ArchiveFile, 1, ref extract);
                byte[] data = File.ReadAllBytes(source);
                var lines = new List<string>();
                if (WriteTableToFile)
                {
                    lines.Add("table");
                    lines.Add(table.Substring(0, 32));
                    lines.Add(table.Substring(32));
                }
                lines.Add("begin 644 " + Path.GetFileName(source));
                for (int at = 0; at < data.Length; at += 45)
                {
                    int n = Math.Min(45, data.Length - at);
                    var line = new StringBuilder().Append(table[n]);
                    for (int i = at; i < at + n; i += 3)
                    {
                        int b = (data[i] << 16) | ((i + 1 < at + n ? data[i + 1] : 0) << 8) | (i + 2 < at + n ? data[i + 2] : 0);
                        line.Append(table[(b >> 18) & 63]).Append(table[(b >> 12) & 63]).Append(table[(b >> 6) & 63]).Append(table[b & 63]);
                    }
                    lines.Add(line.ToString());
                    short done = (short)((at + n) * 100L / data.Length);
                    ev?.OnProgress(done, done);
                }
                lines.Add(table[0].ToString());
                lines.Add("end");
                long volume = KBytesPerVolume > 0 ? KBytesPerVolume * 1024L : long.MaxValue;
                string stem = target.Substring(0, target.Length - Path.GetExtension(target).Length) + (table == UU ? ".u" : ".x");
                int part = 1, next = 0;
                while (next < lines.Count)
                {
                    using (var w = new StreamWriter(part == 1 ? target : stem + part.ToString("00"), false, Encoding.ASCII))
                    {
                        long size = 0;
                        do
                        {
                            w.Write(lines[next] + "\n");
                            size += lines[next].Length + 1;
                            next++;
                        }
                        while (next < lines.Count && size + lines[next].Length + 1 <= volume);
                    }
                    part++;
                }
                ev?.OnEnd(ArchiveFile, true);
                return 1;
            }
            catch (Exception e) when (e is IOException || e is UnauthorizedAccessException || e is ArgumentException)
            {
                ev?.OnError(OutFileName, e.Message, "", (int)ztvErrorCodes.E_FCREATE);
                return 0;
            }
            finally
            {
                ev?.OnDeactivate();
            }
        }
    }
}
