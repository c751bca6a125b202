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
        /// <param name="a">short</param>
        /// <param name="b">short</param>
        public void OnProgress(short a, short b)
        {
            if ((this.m_OnProgressDelegate != null))
            {
                this.m_OnProgressDelegate(a, b);
                return;
            }
        }
        
        /// <summary>
        /// OnBegin
        /// </summary>
        /// <param name="a">string</param>
        /// <param name="b">int</param>
        /// <param name="c">bool</param>
        public void OnBegin(string a, int b, ref bool c)
        {
            // The handler may change c by reference, and that value is returned to the component.
            // With no handler, c comes back untouched.
            if ((this.m_OnBeginDelegate != null))
            {
                this.m_OnBeginDelegate(a, b, ref c);
                return;
            }
        }
        
        /// <summary>
        /// OnEnd
        /// </summary>
        /// <param name="a">string</param>
        /// <param name="b">bool</param>
        public void OnEnd(string a, bool b)
        {
            if ((this.m_OnEndDelegate != null))
            {
                this.m_OnEndDelegate(a, b);
                return;
            }
        }
        
        /// <summary>
        /// OnError
        /// </summary>
        /// <param name="a">string</param>
        /// <param name="b">string</param>
        /// <param name="c">string</param>
        /// <param name="d">int</param>
        public void OnError(string a, string b, string c, int d)
        {
            if ((this.m_OnErrorDelegate != null))
            {
                // Exceptions thrown by handlers are not caught here. They propagate out of the COM
                // callback into the component.
                this.m_OnErrorDelegate(a, b, c, d);
                return;
            }
        }
        
        /// <summary>
        /// OnFileExists
        /// </summary>
        /// <param name="a">string</param>
        /// <param name="b">System.String In/Out</param>
        /// <param name="c">int</param>
        /// <param name="d">System.DateTime</param>
        /// <param name="e">ztvOverwriteMode In/Out</param>
        public void OnFileExists(string a, ref string b, int c, System.DateTime d, ref ztvOverwriteMode e)
        {
            // With no handler attached, b and e go back to the caller exactly as they came in. The
            // component's own choice of target name and overwrite mode stands.
            if ((this.m_OnFileExistsDelegate != null))
            {
                // The handler receives b and e by reference, so whatever it assigns is what the
                // component sees after this call returns.
                this.m_OnFileExistsDelegate(a, ref b, c, d, ref e);
                return;
            }
        }
        
        /// <summary>
        /// OnGetPassword
        /// </summary>
        /// <param name="a">string</param>
        /// <param name="b">System.String In/Out</param>
        /// <param name="c">bool In/Out</param>
        public void OnGetPassword(string a, ref string b, ref bool c)
        {
            // With no handler attached, the password b and flag c are returned unchanged. Any
            // outcome then depends on the values the component passed in.
            if ((this.m_OnGetPasswordDelegate != null))
            {
                this.m_OnGetPasswordDelegate(a, ref b, ref c);
                return;
            }
        }
        
        /// <summary>
        /// OnRenameFile
        /// </summary>
        /// <param name="a">string</param>
        /// <param name="b">System.String In/Out</param>
        public void OnRenameFile(string a, ref string b)
        {
            // The handler may replace the new name b. With no handler, the proposed name is kept.
            if ((this.m_OnRenameFileDelegate != null))
            {
                this.m_OnRenameFileDelegate(a, ref b);
                return;
            }
        }
        
        /// <summary>
        /// OnElapsedTime
        /// </summary>
        /// <param name="a">float</param>
        public void OnElapsedTime(float a)
        {
            if ((this.m_OnElapsedTimeDelegate != null))
            {
                this.m_OnElapsedTimeDelegate(a);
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
        /// <param name="a">string</param>
        public void OnExcludeFile(string a)
        {
            if ((this.m_OnExcludeFileDelegate != null))
            {
                this.m_OnExcludeFileDelegate(a);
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
