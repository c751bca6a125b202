/*
 * Holds one cancel flag, stored by the constructor in a public field that stays writable.
 */
namespace AxZTVXSuite {
    
    
    public class IZipKeyXEvents_OnGetZipLastDiskEvent {
        
        public bool cancel;
        
        public IZipKeyXEvents_OnGetZipLastDiskEvent(bool cancel) {
            this.cancel = cancel;
        }
    }
}
