/*
 * Wraps a single float elapsed time, copied by the constructor into a public field.
 */
namespace AxZTVXSuite {
    
    
    public class IZipKeyXEvents_OnElapsedTimeEvent {
        
        public float elapsedTime;
        
        public IZipKeyXEvents_OnElapsedTimeEvent(float elapsedTime) {
            this.elapsedTime = elapsedTime;
        }
    }
}
