/*
 * Defines two event-argument classes. Each class stores one file name, which its constructor
 * copies into a public, writable field without checking it for null.
 */
using System;
    
namespace AxZTVXSuite {
    public class IArc2ArcXEvents_OnIntegrityBeginEvent {
        public System.String fileName;
        public IArc2ArcXEvents_OnIntegrityBeginEvent(System.String fileName) {
            this.fileName = fileName;
        }
    }

    public class IArc2ArcXEvents_OnIntegrityEndEvent {
        public System.String fileName;
        public IArc2ArcXEvents_OnIntegrityEndEvent(System.String fileName) {
            this.fileName = fileName;
        }
    }

}
