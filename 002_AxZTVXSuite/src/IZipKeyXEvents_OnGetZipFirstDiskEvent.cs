/*
 * Holds one cancel flag, stored by the constructor in a public field that stays writable.
 */
namespace AxZTVXSuite {
    
    
    public class IZipKeyXEvents_OnGetZipFirstDiskEvent {
        
        public bool cancel;
        
        public IZipKeyXEvents_OnGetZipFirstDiskEvent(bool cancel) {
            this.cancel = cancel;
        }
    }
}
