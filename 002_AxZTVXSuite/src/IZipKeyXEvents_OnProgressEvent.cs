/*
 * Holds two short progress values, one by file and one by archive, copied by the constructor into
 * public fields.
 */
namespace AxZTVXSuite {
    
    
    public class IZipKeyXEvents_OnProgressEvent {
        
        public short progressByFile;
        
        public short progressByArchive;
        
        public IZipKeyXEvents_OnProgressEvent(short progressByFile, short progressByArchive) {
            this.progressByFile = progressByFile;
            this.progressByArchive = progressByArchive;
        }
    }
}
