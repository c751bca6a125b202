// Stand-in for the archiving library's tool controls (converter, volume joiner, self-extractor
// maker, encoder, launcher): what they share.
namespace ZTVXControls.Tools
{
    using System;
    using System.Collections.Generic;
    using System.Diagnostics;
    using System.IO;
    using System.Linq;
    using SharpCompress.Common;
    using SharpCompress.Readers;
    using ZTVXSuite;

    internal static class ToolKit
    {
        public static string Native(string path)
        {
            return path == null ? null : path.Replace('\\', Path.DirectorySeparatorChar);
        }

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

        /// <summary>Extracts every entry into dir (SharpCompress, else unar); returns the file names, '/'-separated.</summary>
        public static List<string> ExtractAll(string archive, string dir, string password)
        {
            Directory.CreateDirectory(dir);
            try
            {
                using (Stream s = File.OpenRead(archive))
                using (IReader reader = ReaderFactory.Open(s, new ReaderOptions { Password = string.IsNullOrEmpty(password) ? null : password }))
                {
                    while (reader.MoveToNextEntry())
                    {
                        if (reader.Entry.IsDirectory)
                        {
                            Directory.CreateDirectory(Path.Combine(dir, reader.Entry.Key));
                        }
                        else
                        {
                            string key = reader.Entry.Key ?? Path.GetFileNameWithoutExtension(archive);
                            string target = Path.Combine(dir, key.Replace('\\', '/'));
                            Directory.CreateDirectory(Path.GetDirectoryName(target));
                            reader.WriteEntryToFile(target, new ExtractionOptions { Overwrite = true, PreserveFileTime = true });
                        }
                    }
                }
            }
            catch (Exception)
            {
                if (Run("unar", "-q", "-f", "-D", "-o", dir, archive) != 0)
                {
                    throw new InvalidDataException(archive);
                }
            }
            return Directory.GetFiles(dir, "*", SearchOption.AllDirectories).Select(f => f.Substring(dir.Length).TrimStart('/')).OrderBy(f => f, StringComparer.Ordinal).ToList();
        }

        public static int Run(string program, params string[] args)
        {
            var info = new ProcessStartInfo(program, string.Join(" ", args.Select(a => "'" + a.Replace("'", "'\\''") + "'"))) { UseShellExecute = false, RedirectStandardOutput = true };
            try
            {
                using (Process p = Process.Start(info))
                {
                    p.StandardOutput.ReadToEnd();
                    p.WaitForExit();
                    return p.ExitCode;
                }
            }
            catch (System.ComponentModel.Win32Exception)
            {
                return -1;
            }
        }

        public static string TempFolder()
        {
            string dir = Path.Combine(Path.GetTempPath(), "ztvx" + Guid.NewGuid().ToString("N").Substring(0, 8));
            Directory.CreateDirectory(dir);
            return dir;
        }
    }
}
