// Stand-in for the archiving library's archive converter: extracts the source archive into a temp
// folder (SharpCompress, else unar) and writes its files into a new zip, jar, tar or tar.gz/gz
// archive (SharpCompress), or a cabinet (gcab, as the cabinet compressor does). Lzh and bh output
// raise OnError: nothing here writes them.
namespace ZTVXControls.Tools
{
    using System;
    using System.Collections.Generic;
    using System.IO;
    using System.Runtime.InteropServices;
    using SharpCompress.Common;
    using SharpCompress.Writers;
    using ZTVXSuite;

    [Guid("7E815D7F-B381-440C-AF9C-FFAE5B4619F8")]
    public class Arc2ArcX : Control
    {
        private int count;

        public string ArchiveFile { get; set; }

        public string OutArchiveFile { get; set; }

        public ztvOutArcType OutArcType { get; set; }

        public ztvDateAttribute DateAttribute { get; set; }

        public bool ConfirmOverwrites { get; set; } = true;

        public int Count()
        {
            return count;
        }

        public string GetZtvStr(int Code)
        {
            return ToolKit.ZtvStr(Code);
        }

        public void Activate()
        {
            var ev = Events<IArc2ArcXEvents>();
            string source = Reading.Local(ArchiveFile), target = Reading.Local(OutArchiveFile);
            ztvOutArcType type = OutArcType;
            count = 0;
            if (!File.Exists(source))
            {
                ev?.OnError(ArchiveFile, ToolKit.ZtvStr((int)ztvErrorCodes.E_FILENOTFOUND), "", (int)ztvErrorCodes.E_FILENOTFOUND);
                return;
            }
            if (target.Trim().Length == 0)
            {
                ev?.OnError(OutArchiveFile, ToolKit.ZtvStr((int)ztvErrorCodes.E_FCREATE), "", (int)ztvErrorCodes.E_FCREATE);
                return;
            }
            if (type == ztvOutArcType.tyBh || type == ztvOutArcType.tyLzh)
            {
                ev?.OnError(OutArchiveFile, ToolKit.ZtvStr((int)ztvErrorCodes.E_UNKNTYPE) + ": " + type, "", (int)ztvErrorCodes.E_UNKNTYPE);
                return;
            }
            if (File.Exists(target) && ConfirmOverwrites)
            {
                ztvOverwriteMode mode = ztvOverwriteMode.omOverwrite;
                ev?.OnFileExists(OutArchiveFile, ref mode);
                if (mode != ztvOverwriteMode.omOverwrite)
                {
                    return;
                }
            }
            string temp = ToolKit.TempFolder();
            try
            {
                List<string> files;
                ev?.OnExtractActivate();
                try
                {
                    files = ToolKit.ExtractAll(source, temp);
                }
                catch (Exception e)
                {
                    ev?.OnError(ArchiveFile, e.Message, "", (int)ztvErrorCodes.E_INVALIDARC);
                    return;
                }
                for (int i = 0; i < files.Count; i++)
                {
                    bool extract = true;
                    ev?.OnExtractBegin(files[i], i + 1, ref extract);
                    ev?.OnExtractEnd(files[i], true);
                }
                ev?.OnExtractDeactivate();
                ev?.OnCompressActivate();
                string partial = target + ".tmp";
                List<string> cabbed = new List<string>();
                using (Stream output = type == ztvOutArcType.tyCab ? Stream.Null : File.Create(partial))
                using (IWriter writer = type == ztvOutArcType.tyCab ? null : WriterFactory.Open(output, type == ztvOutArcType.tyTar || type == ztvOutArcType.tyTarGzip ? ArchiveType.Tar : ArchiveType.Zip,
                    new WriterOptions(type == ztvOutArcType.tyTar ? CompressionType.None : type == ztvOutArcType.tyTarGzip ? CompressionType.GZip : CompressionType.Deflate)))
                {
                    for (int i = 0; i < files.Count; i++)
                    {
                        bool compress = true;
                        ev?.OnCompressBegin(files[i], i + 1, ref compress);
                        if (compress)
                        {
                            string path = Path.Combine(temp, files[i]);
                            if (writer == null)
                            {
                                cabbed.Add(files[i]);
                            }
                            else
                            {
                                using (Stream input = File.OpenRead(path))
                                {
                                    writer.Write(files[i], input, DateAttribute == ztvDateAttribute.daSysDate ? DateTime.Now : File.GetLastWriteTime(path));
                                }
                            }
                            count++;
                            ev?.OnCompressEnd(files[i], true);
                        }
                        ev?.OnProgress(100, (short)((i + 1) * 100 / files.Count));
                    }
                }
                if (type == ztvOutArcType.tyCab)
                {
                    ZTVXControls.MakeCabX.Gcab(temp, "-c -z " + ZTVXControls.MakeCabX.Quote(Path.GetFullPath(partial)) + " " + string.Join(" ", cabbed.ConvertAll(ZTVXControls.MakeCabX.Quote)));
                }
                File.Delete(target);
                File.Move(partial, target);
                ev?.OnCompressDeactivate();
            }
            catch (Exception e) when (e is IOException || e is UnauthorizedAccessException || e is Compressor.ControlError)
            {
                ev?.OnError(OutArchiveFile, e.Message, "", (int)ztvErrorCodes.E_FCREATE);
            }
            finally
            {
                Directory.Delete(temp, true);
            }
        }
    }
}
