/*
 * Bundles a short headFlags value with a cancel flag; both public fields stay writable after the
 * constructor assigns them.
 */
namespace AxZTVXSuite {
    
    
    public class IZipKeyXEvents_OnCorruptZipHeaderEvent {
        
        public short headFlags;
        
        public bool cancel;
        
        public IZipKeyXEvents_OnCorruptZipHeaderEvent(short headFlags, bool cancel) {
            this.headFlags = headFlags;
            this.cancel = cancel;
        }
    }
}
