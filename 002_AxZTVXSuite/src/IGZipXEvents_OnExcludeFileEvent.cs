/*
 * Holds the file name passed by the exclude-file callback to event handlers.
 */
using System;

namespace AxZTVXSuite
{
    public class IGZipXEvents_OnExcludeFileEvent
    {
        public string fileName;

        public IGZipXEvents_OnExcludeFileEvent(String fileName)
        {
            this.fileName = fileName;
        }
    }
}
