// Stand-in for the archiving library's tool controls (converter, volume joiner, self-extractor
// maker, encoder, launcher): what they share.
namespace ZTVXControls.Tools
{
    using System;
    using System.Collections.Generic;
    using System.IO;
    using System.Linq;
    using ZTVXSuite;

    internal static class ToolKit
    {
        public static string ZtvStr(int code)
        {
            switch ((ztvErrorCodes)code)
            {
                case ztvErrorCodes.E_FILENOTFOUND: return "File not found";
                case ztvErrorCodes.E_INVALIDARC: return "Invalid or unsupported archive";
                case ztvErrorCodes.E_UNKNTYPE: return "Unsupported archive type";
                case ztvErrorCodes.E_FCREATE: return "Error creating file";
                case ztvErrorCodes.E_FREAD: return "Error reading file";
                case ztvErrorCodes.E_NOPASSWORD: return "No password given";
                case ztvErrorCodes.M_INVALIDPW: return "Invalid password";
                case ztvErrorCodes.E_USERCANCEL: return "Cancelled by user";
                case ztvErrorCodes.E_VOLSEQUENCE: return "Volume missing or out of sequence";
                case ztvErrorCodes.E_EXECFAILED: return "Could not open the file";
                default: return "Error " + code;
            }
        }

        /// <summary>Extracts every entry into dir through the reading layer; returns the file names, '/'-separated.</summary>
        public static List<string> ExtractAll(string archive, string dir)
        {
            Directory.CreateDirectory(dir);
            Reading.Walk(archive, e =>
            {
                string target = Path.Combine(dir, Reading.Local(e.Name));
                if (e.IsDir)
                {
                    Directory.CreateDirectory(target);
                    return;
                }
                Directory.CreateDirectory(Path.GetDirectoryName(target));
                using (Stream data = e.Open(null))
                using (Stream output = File.Create(target))
                {
                    data.CopyTo(output);
                }
                File.SetLastWriteTime(target, e.Date);
            });
            return Directory.GetFiles(dir, "*", SearchOption.AllDirectories).Select(f => f.Substring(dir.Length).TrimStart('/')).OrderBy(f => f, StringComparer.Ordinal).ToList();
        }

        public static string TempFolder()
        {
            string dir = Path.Combine(Path.GetTempPath(), "ztvx" + Guid.NewGuid().ToString("N").Substring(0, 8));
            Directory.CreateDirectory(dir);
            return dir;
        }
    }
}
