/*
 * Bundles OnReplaceFile's old and new name, date, size and attribute values for handlers. Sizes
 * arrive as strings and attributes as ints.
 */
using System;

namespace AxZTVXSuite
{
    public class ITarXEvents_OnReplaceFileEvent
    {
        public string fileName;
        public string newFileName;
        public DateTime oldDate;
        public DateTime newDate;
        public string fileSize;
        public string newFileSize;
        public int attr;
        public int newAttr;
        /// <summary>
        /// This is the only field the multicaster copies back after the raise, so it decides the
        /// caller's ref replace value.
        /// </summary>
        public bool replace;

        public ITarXEvents_OnReplaceFileEvent(string fileName, string newFileName, DateTime oldDate, DateTime newDate, string fileSize, string newFileSize, int attr, int newAttr, bool replace)
        {
            this.fileName = fileName;
            this.newFileName = newFileName;
            this.oldDate = oldDate;
            this.newDate = newDate;
            this.fileSize = fileSize;
            this.newFileSize = newFileSize;
            this.attr = attr;
            this.newAttr = newAttr;
            this.replace = replace;
        }
    }
}
