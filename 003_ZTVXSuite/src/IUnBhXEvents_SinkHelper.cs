#pragma warning disable 1591

namespace ZTVXSuite
{
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    
    
    /// <summary>
    /// IUnBhXEvents_SinkHelper
    /// </summary>
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public sealed class IUnBhXEvents_SinkHelper : IUnBhXEvents
    {
        
        /// <summary>
        /// Each delegate field is null until the host attaches a handler. A null field makes the
        /// matching event a no-op, so the COM source sees a normal return.
        /// </summary>
        public IUnBhXEvents_OnDeactivateEventHandler m_OnDeactivateDelegate = null;
        
        public IUnBhXEvents_OnProgressEventHandler m_OnProgressDelegate = null;
        
        public IUnBhXEvents_OnBeginEventHandler m_OnBeginDelegate = null;
        
        public IUnBhXEvents_OnEndEventHandler m_OnEndDelegate = null;
        
        public IUnBhXEvents_OnErrorEventHandler m_OnErrorDelegate = null;
        
        public IUnBhXEvents_OnFileExistsEventHandler m_OnFileExistsDelegate = null;
        
        public IUnBhXEvents_OnGetPasswordEventHandler m_OnGetPasswordDelegate = null;
        
        public IUnBhXEvents_OnRenameFileEventHandler m_OnRenameFileDelegate = null;
        
        public IUnBhXEvents_OnElapsedTimeEventHandler m_OnElapsedTimeDelegate = null;
        
        public IUnBhXEvents_OnActivateEventHandler m_OnActivateDelegate = null;
        
        public IUnBhXEvents_OnExcludeFileEventHandler m_OnExcludeFileDelegate = null;
        
        /// <summary>
        /// Cookie for this sink's connection point. It is zero until a connection is made, and it
        /// must be kept so the same connection can later be unadvised.
        /// </summary>
        public int m_dwCookie = 0;
        
        /// <summary>
        /// OnDeactivate
        /// </summary>
        public void OnDeactivate()
        {
            // The delegate is read twice, once to test and once to call. Clearing a field from
            // another thread between the two reads could raise a NullReferenceException.
            if ((this.m_OnDeactivateDelegate != null))
            {
                this.m_OnDeactivateDelegate();
                return;
            }
        }
        
        /// <summary>
        /// OnProgress
        /// </summary>
        /// <param name="ProgressByFile">short</param>
        /// <param name="ProgressByArchive">short</param>
        public void OnProgress(short ProgressByFile, short ProgressByArchive)
        {
            if ((this.m_OnProgressDelegate != null))
            {
                this.m_OnProgressDelegate(ProgressByFile, ProgressByArchive);
                return;
            }
        }
        
        /// <summary>
        /// OnBegin
        /// </summary>
        /// <param name="FileName">string</param>
        /// <param name="Count">int</param>
        /// <param name="Extract">bool</param>
        public void OnBegin(string FileName, int Count, ref bool Extract)
        {
            // The handler may change Extract by reference, and that value is returned to the component.
            // With no handler, Extract comes back untouched.
            if ((this.m_OnBeginDelegate != null))
            {
                this.m_OnBeginDelegate(FileName, Count, ref Extract);
                return;
            }
        }
        
        /// <summary>
        /// OnEnd
        /// </summary>
        /// <param name="FileName">string</param>
        /// <param name="CRC_PASS">bool</param>
        public void OnEnd(string FileName, bool CRC_PASS)
        {
            if ((this.m_OnEndDelegate != null))
            {
                this.m_OnEndDelegate(FileName, CRC_PASS);
                return;
            }
        }
        
        /// <summary>
        /// OnError
        /// </summary>
        /// <param name="FileName">string</param>
        /// <param name="ExtendedMsg">string</param>
        /// <param name="VolumeID">string</param>
        /// <param name="ECode">int</param>
        public void OnError(string FileName, string ExtendedMsg, string VolumeID, int ECode)
        {
            if ((this.m_OnErrorDelegate != null))
            {
                // Exceptions thrown by handlers are not caught here. They propagate out of the COM
                // callback into the component.
                this.m_OnErrorDelegate(FileName, ExtendedMsg, VolumeID, ECode);
                return;
            }
        }
        
        /// <summary>
        /// OnFileExists
        /// </summary>
        /// <param name="FileName">string</param>
        /// <param name="NewFileName">System.String In/Out</param>
        /// <param name="FSize">int</param>
        /// <param name="FDate">System.DateTime</param>
        /// <param name="OverwriteMode">ztvOverwriteMode In/Out</param>
        public void OnFileExists(string FileName, ref string NewFileName, int FSize, System.DateTime FDate, ref ztvOverwriteMode OverwriteMode)
        {
            // With no handler attached, NewFileName and OverwriteMode go back to the caller exactly as they came in. The
            // component's own choice of target name and overwrite mode stands.
            if ((this.m_OnFileExistsDelegate != null))
            {
                // The handler receives NewFileName and OverwriteMode by reference, so whatever it assigns is what the
                // component sees after this call returns.
                this.m_OnFileExistsDelegate(FileName, ref NewFileName, FSize, FDate, ref OverwriteMode);
                return;
            }
        }
        
        /// <summary>
        /// OnGetPassword
        /// </summary>
        /// <param name="FileName">string</param>
        /// <param name="Password">System.String In/Out</param>
        /// <param name="TryAgain">bool In/Out</param>
        public void OnGetPassword(string FileName, ref string Password, ref bool TryAgain)
        {
            // With no handler attached, the password Password and flag TryAgain are returned unchanged. Any
            // outcome then depends on the values the component passed in.
            if ((this.m_OnGetPasswordDelegate != null))
            {
                this.m_OnGetPasswordDelegate(FileName, ref Password, ref TryAgain);
                return;
            }
        }
        
        /// <summary>
        /// OnRenameFile
        /// </summary>
        /// <param name="FileName">string</param>
        /// <param name="NewFileName">System.String In/Out</param>
        public void OnRenameFile(string FileName, ref string NewFileName)
        {
            // The handler may replace the new name NewFileName. With no handler, the proposed name is kept.
            if ((this.m_OnRenameFileDelegate != null))
            {
                this.m_OnRenameFileDelegate(FileName, ref NewFileName);
                return;
            }
        }
        
        /// <summary>
        /// OnElapsedTime
        /// </summary>
        /// <param name="ElapsedTime">float</param>
        public void OnElapsedTime(float ElapsedTime)
        {
            if ((this.m_OnElapsedTimeDelegate != null))
            {
                this.m_OnElapsedTimeDelegate(ElapsedTime);
                return;
            }
        }
        
        /// <summary>
        /// OnActivate
        /// </summary>
        public void OnActivate()
        {
            if ((this.m_OnActivateDelegate != null))
            {
                this.m_OnActivateDelegate();
                return;
            }
        }
        
        /// <summary>
        /// OnExcludeFile
        /// </summary>
        /// <param name="FileName">string</param>
        public void OnExcludeFile(string FileName)
        {
            if ((this.m_OnExcludeFileDelegate != null))
            {
                this.m_OnExcludeFileDelegate(FileName);
                return;
            }
        }
        
        /// <summary>
        /// The constructor is internal, so only code in this assembly can create a sink. Fields are
        /// then set and the sink advised.
        /// </summary>
        internal IUnBhXEvents_SinkHelper()
        {
        }
    }
}
#pragma warning restore 1591
