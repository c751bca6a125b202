/*
 * Implements the IUnSFXXEvents callbacks by forwarding each one to a delegate held in a public
 * field, so other code attaches handlers by assigning those fields; a callback whose field is null
 * is silently ignored. The interop attributes hide the class in the type library and give it no
 * generated class interface.
 */
namespace ZTVXSuite
{
    using System;
    using System.Runtime.InteropServices;

    
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class IUnSFXXEvents_SinkHelper : IUnSFXXEvents
    {
        public IUnSFXXEvents_OnFileExistsEventHandler m_OnFileExistsDelegate;
        
        public IUnSFXXEvents_OnErrorEventHandler m_OnErrorDelegate;
        
        public IUnSFXXEvents_OnElapsedTimeEventHandler m_OnElapsedTimeDelegate;
        
        /// <summary>
        /// Starts at zero in the constructor; this class never reads or changes it afterwards.
        /// </summary>
        public int m_dwCookie;
        
        internal IUnSFXXEvents_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_OnFileExistsDelegate = null;
            this.m_OnErrorDelegate = null;
            this.m_OnElapsedTimeDelegate = null;
        }
        
        public void OnFileExists(string fileName, System.DateTime fileDate, [In, Out] ref ztvOverwriteMode overwriteMode)
        {
            if ((this.m_OnFileExistsDelegate != null))
            {
                // Passing overwriteMode by ref lets the handler change the mode the caller sees;
                // with no handler it comes back unchanged.
                this.m_OnFileExistsDelegate(fileName, fileDate, ref overwriteMode);
                return;
            }
        }
        
        public void OnError(string fileName, string extendedMessage, string message, int errorCode)
        {
            if ((this.m_OnErrorDelegate != null))
            {
                this.m_OnErrorDelegate(fileName, extendedMessage, message, errorCode);
                return;
            }
        }
        
        public void OnElapsedTime(float elapsedTime)
        {
            if ((this.m_OnElapsedTimeDelegate != null))
            {
                this.m_OnElapsedTimeDelegate(elapsedTime);
                return;
            }
        }
    }
}
