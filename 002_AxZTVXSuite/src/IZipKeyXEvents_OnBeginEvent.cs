/*
 * Holds a file name, a count and an extract flag, each copied unchanged by the constructor into a
 * public field.
 */
namespace AxZTVXSuite {
    
    
    public class IZipKeyXEvents_OnBeginEvent {
        
        public string fileName;
        
        public int count;
        
        public bool extract;
        
        public IZipKeyXEvents_OnBeginEvent(string fileName, int count, bool extract) {
            this.fileName = fileName;
            this.count = count;
            this.extract = extract;
        }
    }
}
