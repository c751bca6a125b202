/*
 * Carries a file name and the cRC_PASS flag, both assigned from constructor arguments to public
 * fields.
 */
namespace AxZTVXSuite {
    
    
    public class IZipKeyXEvents_OnEndEvent {
        
        public string fileName;
        
        public bool cRC_PASS;
        
        public IZipKeyXEvents_OnEndEvent(string fileName, bool cRC_PASS) {
            this.fileName = fileName;
            this.cRC_PASS = cRC_PASS;
        }
    }
}
