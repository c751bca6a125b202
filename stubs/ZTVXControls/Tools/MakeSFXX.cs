// Stand-in for the archiving library's self-extractor maker. This platform has no Windows extractor
// stub: the target is a small POSIX shell script followed by the zip data; `sh target [folder]`
// cuts the zip off its own end and extracts it with unzip.
namespace ZTVXControls.Tools
{
    using System;
    using System.IO;
    using System.Runtime.InteropServices;
    using System.Text;
    using ZTVXSuite;

    [Guid("1D2EEB4E-E280-4D1B-B633-5BD6D8C394C5")]
    public class MakeSFXX : Control
    {
        public string ArchiveFile { get; set; }

        public string TargetFile { get; set; }

        public bool TranslateOemChar { get; set; }

        public string GetZtvStr(int Code)
        {
            return ToolKit.ZtvStr(Code);
        }

        private static byte[] Stub()
        {
            string script;
            for (int skip = 0; ; skip = script.Length + 1)
            {
                script = "#!/bin/sh\n# Self-extracting zip archive: sh <this file> [folder] extracts its files (needs unzip).\n" +
                    "t=\"${TMPDIR:-/tmp}/sfx$$.zip\"\ntail -c +" + skip + " \"$0\" > \"$t\" && unzip -o \"$t\" -d \"${1:-.}\"\nr=$?\nrm -f \"$t\"\nexit $r\n";
                if (script.Length + 1 == skip)
                {
                    break;
                }
            }
            return Encoding.ASCII.GetBytes(script);
        }

        public bool CreateSfx()
        {
            var ev = Events<IMakeSFXXEvents>();
            string source = Reading.Local(ArchiveFile), target = Reading.Local(TargetFile);
            try
            {
                if (!File.Exists(source))
                {
                    ev?.OnError(ArchiveFile, ToolKit.ZtvStr((int)ztvErrorCodes.E_FILENOTFOUND), "", (int)ztvErrorCodes.E_FILENOTFOUND);
                    return false;
                }
                byte[] zip = File.ReadAllBytes(source);
                if (zip.Length < 4 || zip[0] != 'P' || zip[1] != 'K' || !((zip[2] == 3 && zip[3] == 4) || (zip[2] == 5 && zip[3] == 6)))
                {
                    ev?.OnError(ArchiveFile, "Not a zip archive", "", (int)ztvErrorCodes.E_INVALIDARC);
                    return false;
                }
                if (File.Exists(target))
                {
                    ztvOverwriteMode mode = ztvOverwriteMode.omOverwrite;
                    ev?.OnFileExists(TargetFile, File.GetLastWriteTime(target), ref mode);
                    if (mode != ztvOverwriteMode.omOverwrite)
                    {
                        return false;
                    }
                }
                using (Stream output = File.Create(target))
                {
                    byte[] stub = Stub();
                    output.Write(stub, 0, stub.Length);
                    output.Write(zip, 0, zip.Length);
                }
                return true;
            }
            catch (Exception e) when (e is IOException || e is UnauthorizedAccessException || e is ArgumentException)
            {
                ev?.OnError(TargetFile, e.Message, "", (int)ztvErrorCodes.E_FCREATE);
                return false;
            }
        }
    }
}
