using System;
using Microsoft.Win32;
using System.Runtime.InteropServices;
using System.ComponentModel;
using System.Runtime.InteropServices.ComTypes;
using System.Security.Permissions;
using System.Windows.Forms;
using ZTVXSuite;

namespace AxZTVXSuite
{
#if DUPLICATE_MULTICASTER // a copy of AxTurboSearchXEventMulticaster that does not implement ITurboSearchXEvents
    // --------------------------------------------------------------------
    /// <summary>
    /// Encapsulates eventing in a separate object, to hide those implementation
    /// details from the user.
    /// </summary>
    internal class AxTurboSearchXEventMulticaster : ZTVXSuite.ITurboSearchXEvents 
    {
        /// <summary>
        /// Parent control.
        /// </summary>
        private AxTurboSearchX parent;
    
        /// <summary>
        /// Initializing constructor.
        /// </summary>
        public AxTurboSearchXEventMulticaster(AxTurboSearchX parent) 
        {
           // The multicaster keeps only this back-reference. Every sink method forwards to the
           // matching RaiseOnOn... method on the parent and passes sender and args through
           // unchanged.
           this.parent = parent;
        }
    
        public void OnNestedTarFile(object sender, ITurboSearchXEvents_OnNestedTarFileEvent e) 
        {
            parent.RaiseOnOnNestedTarFile(sender, e);
        }
    
        public void OnError(object sender, ITurboSearchXEvents_OnErrorEvent e) 
        {
            parent.RaiseOnOnError(sender, e);
        }
    
        public void OnActivate(object sender, EventArgs e) 
        {
            parent.RaiseOnOnActivate(sender, e);
        }
    
        public void OnChangeDir(object sender, ITurboSearchXEvents_OnChangeDirEvent e) 
        {
            parent.RaiseOnOnChangeDir(sender, e);
        }
    
        public void OnChangeSearchFile(object sender, ITurboSearchXEvents_OnChangeSearchFileEvent e) 
        {
            parent.RaiseOnOnChangeSearchFile(sender, e);
        }
    
        public void OnDeactivate(object sender, EventArgs e) 
        {
            parent.RaiseOnOnDeactivate(sender, e);
        }
    
        public void OnExcludeFile(object sender, ITurboSearchXEvents_OnExcludeFileEvent e) 
        {
            parent.RaiseOnOnExcludeFile(sender, e);
        }
    
        public void OnGetZipFirstDisk(object sender, ITurboSearchXEvents_OnGetZipFirstDiskEvent e) 
        {
            parent.RaiseOnOnGetZipFirstDisk(sender, e);
        }
    
        public void OnGetZipNextDisk(object sender, ITurboSearchXEvents_OnGetZipNextDiskEvent e) 
        {
            parent.RaiseOnOnGetZipNextDisk(sender, e);
        }
    
        public void OnGetZipLastDisk(object sender, ITurboSearchXEvents_OnGetZipLastDiskEvent e) 
        {
            parent.RaiseOnOnGetZipLastDisk(sender, e);
        }
    
        public void OnMatch(object sender, ITurboSearchXEvents_OnMatchEvent e) 
        {
            parent.RaiseOnOnMatch(sender, e);
        }
    
        public void OnMatchInFile(object sender, ITurboSearchXEvents_OnMatchInFileEvent e) 
        {
            parent.RaiseOnOnMatchInFile(sender, e);
        }
    
        public void OnSearchBegin(object sender, ITurboSearchXEvents_OnSearchBeginEvent e) 
        {
            parent.RaiseOnOnSearchBegin(sender, e);
        }
    
        public void OnSearchEnd(object sender, ITurboSearchXEvents_OnSearchEndEvent e) 
        {
            parent.RaiseOnOnSearchEnd(sender, e);
        }
    
        public void OnFinish(object sender, ITurboSearchXEvents_OnFinishEvent e) 
        {
            parent.RaiseOnOnFinish(sender, e);
        }
    
        public void OnGetPassword(object sender, ITurboSearchXEvents_OnGetPasswordEvent e) 
        {
            parent.RaiseOnOnGetPassword(sender, e);
        }
    
        public void OnNextVolume(object sender, ITurboSearchXEvents_OnNextVolumeEvent e) 
        {
            parent.RaiseOnOnNextVolume(sender, e);
        }
    
        public void OnProgress(object sender, ITurboSearchXEvents_OnProgressEvent e) 
        {
            parent.RaiseOnOnProgress(sender, e);
        }
    
        public void OnElapsedTime(object sender, ITurboSearchXEvents_OnElapsedTimeEvent e) 
        {
            parent.RaiseOnOnElapsedTime(sender, e);
        }
    }
#endif

    // --------------------------------------------------------------------
    [AxHost.Clsid("{1e9db500-6031-495a-a075-ce0eeaab6baa}")]
    [DesignTimeVisible(true)]
    public class AxTurboSearchX: AxHost
    {
        // Underlying ActiveX control.
        private ZTVXSuite.ITurboSearchX ocx = null;

        // Event multicaster.
        private AxTurboSearchXEventMulticaster eventMulticaster = null;

        // The ActiveX control event connection.
        private ConnectionPointCookie cookie;
        private System.EventHandler onActivateEvent;
        private ITurboSearchXEvents_OnChangeDirEventHandler onChangeDirEvent;
        private ITurboSearchXEvents_OnChangeSearchFileEventHandler onChangeSearchFileEvent;
        private System.EventHandler onDeactivateEvent;
        private ITurboSearchXEvents_OnElapsedTimeEventHandler onElapsedTimeEvent;
        private ITurboSearchXEvents_OnErrorEventHandler onErrorEvent;
        private ITurboSearchXEvents_OnExcludeFileEventHandler onExcludeFileEvent;
        private ITurboSearchXEvents_OnFinishEventHandler onFinishEvent;
        private ITurboSearchXEvents_OnGetPasswordEventHandler onGetPasswordEvent;
        private ITurboSearchXEvents_OnGetZipFirstDiskEventHandler onGetZipFirstDiskEvent;
        private ITurboSearchXEvents_OnGetZipLastDiskEventHandler onGetZipLastDiskEvent;
        private ITurboSearchXEvents_OnGetZipNextDiskEventHandler onGetZipNextDiskEvent;
        private ITurboSearchXEvents_OnMatchEventHandler onMatchEvent;
        private ITurboSearchXEvents_OnMatchInFileEventHandler onMatchInFileEvent;
        private ITurboSearchXEvents_OnNestedTarFileEventHandler onNestedTarFileEvent;
        private ITurboSearchXEvents_OnNextVolumeEventHandler onNextVolumeEvent;
        private ITurboSearchXEvents_OnProgressEventHandler onProgressEvent;
        private ITurboSearchXEvents_OnSearchBeginEventHandler onSearchBeginEvent;
        private ITurboSearchXEvents_OnSearchEndEventHandler onSearchEndEvent;
        
        // --------------------------------------------------
        public AxTurboSearchX() :
            base("1E9DB500-6031-495a-A075-CE0EEAAB6BAA")
        {
            // This registers AboutBox so the designer's About verb can call it. AboutBox throws
            // while ocx is still null.
            SetAboutBoxDelegate(new AxHost.AboutBoxDelegate(AboutBox));
        }

        /// <summary>
        /// The DispId values mirror the component's dispatch ids for each member. They must stay in
        /// step with the type library. Hidden keeps the designer from writing these values into
        /// generated code, because they are only reachable once the ActiveX control exists.
        /// </summary>
        [DispId(204)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string ArchiveFile
        {
            get
            {
                // Every member follows the same rule: until AttachInterfaces has set ocx, access
                // throws InvalidActiveXStateException. The exception names the member and says
                // whether it was a get, a set or a method call.
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ArchiveFile", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.ArchiveFile;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ArchiveFile", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.ArchiveFile = value;
            }
        }

        /// <summary>
        /// The string-list properties are handed over as the component's own IStrings objects. A
        /// caller that gets one works on the component's list directly.
        /// </summary>
        [DispId(205)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Browsable(false)]
        public virtual StdVCL.IStrings ExcludeExts
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ExcludeExts", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.ExcludeExts;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ExcludeExts", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.ExcludeExts = value;
            }
        }

        /// <summary>
        /// Browsable(false) keeps this list off the property grid. It stays settable from code once
        /// the control has been created.
        /// </summary>
        [Browsable(false)]
        [DispId(206)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual StdVCL.IStrings FileSpec
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("FileSpec", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.FileSpec;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("FileSpec", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.FileSpec = value;
            }
        }

        [DispId(207)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool IncludeHiddenDirs
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("IncludeHiddenDirs", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.IncludeHiddenDirs;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("IncludeHiddenDirs", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.IncludeHiddenDirs = value;
            }
        }

        [DispId(208)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string SearchText
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("SearchText", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.SearchText;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("SearchText", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.SearchText = value;
            }
        }

        /// <summary>
        /// The password list is passed straight through to the component with no copy or check in
        /// this wrapper.
        /// </summary>
        [DispId(202)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Browsable(false)]
        public virtual StdVCL.IStrings Passwords
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Passwords", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Passwords;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Passwords", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.Passwords = value;
            }
        }

        [DispId(210)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool RecurseDirs
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("RecurseDirs", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.RecurseDirs;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("RecurseDirs", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.RecurseDirs = value;
            }
        }

        [DispId(211)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int OffsetBegin
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("OffsetBegin", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.OffsetBegin;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("OffsetBegin", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.OffsetBegin = value;
            }
        }

        [DispId(212)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int OffsetEnd
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("OffsetEnd", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.OffsetEnd;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("OffsetEnd", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.OffsetEnd = value;
            }
        }

        [DispId(213)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool CaseSensitive
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("CaseSensitive", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.CaseSensitive;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("CaseSensitive", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.CaseSensitive = value;
            }
        }

        [DispId(214)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual ztvSearchFind SearchFind
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("SearchFind", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.SearchFind;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("SearchFind", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.SearchFind = value;
            }
        }

        [DispId(215)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual ztvSearchMode SearchMode
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("SearchMode", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.SearchMode;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("SearchMode", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.SearchMode = value;
            }
        }

        [DispId(216)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int ZipCmntBufSize
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ZipCmntBufSize", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.ZipCmntBufSize;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ZipCmntBufSize", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.ZipCmntBufSize = value;
            }
        }

        [DispId(226)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual ztvCpuType CpuType
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("CpuType", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.CpuType;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("CpuType", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.CpuType = value;
            }
        }

        /// <summary>
        /// Cancel is forwarded like any other property, so setting it takes effect only as the
        /// component reads it.
        /// </summary>
        [DispId(251)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool Cancel
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Cancel", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Cancel;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Cancel", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.Cancel = value;
            }
        }

        [DispId(209)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int PasswordAttempts
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("PasswordAttempts", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.PasswordAttempts;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("PasswordAttempts", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.PasswordAttempts = value;
            }
        }

        [DispId(274)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool TranslateOemChar
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("TranslateOemChar", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.TranslateOemChar;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("TranslateOemChar", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.TranslateOemChar = value;
            }
        }

        /// <summary>
        /// ArchiveDate has a getter only, so the component exposes it for reading and the wrapper
        /// offers no way to set it.
        /// </summary>
        [DispId(277)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int ArchiveDate
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ArchiveDate", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.ArchiveDate;
            }
        }

        [DispId(278)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual ztvArcType ArcType
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ArcType", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.ArcType;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ArcType", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.ArcType = value;
            }
        }

        /// <summary>
        /// Attributes and AttributesEx are raw int values. SetAttributeState and
        /// SetAttributeExState change single ztvFileAttr entries, and the Get versions read them
        /// back.
        /// </summary>
        [DispId(281)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int Attributes
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Attributes", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Attributes;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Attributes", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.Attributes = value;
            }
        }

        [DispId(282)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int AttributesEx
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("AttributesEx", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.AttributesEx;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("AttributesEx", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.AttributesEx = value;
            }
        }

        public event ITurboSearchXEvents_OnNestedTarFileEventHandler OnNestedTarFile
        {
            // MethodImplOptions.Synchronized on an instance accessor locks the whole control
            // instance. Adds and removes on every event are therefore serialized against each
            // other.
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                onNestedTarFileEvent += value;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                onNestedTarFileEvent -= value;
            }
        }

        public event ITurboSearchXEvents_OnErrorEventHandler OnError
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                onErrorEvent += value;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                onErrorEvent -= value;
            }
        }

        public event System.EventHandler OnActivate
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                onActivateEvent += value;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                onActivateEvent -= value;
            }
        }

        public event ITurboSearchXEvents_OnChangeDirEventHandler OnChangeDir
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                onChangeDirEvent += value;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                onChangeDirEvent -= value;
            }
        }

        public event ITurboSearchXEvents_OnChangeSearchFileEventHandler OnChangeSearchFile
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                onChangeSearchFileEvent += value;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                onChangeSearchFileEvent -= value;
            }
        }

        public event System.EventHandler OnDeactivate
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                onDeactivateEvent += value;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                onDeactivateEvent -= value;
            }
        }

        public event ITurboSearchXEvents_OnExcludeFileEventHandler OnExcludeFile
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                onExcludeFileEvent += value;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                onExcludeFileEvent -= value;
            }
        }

        public event ITurboSearchXEvents_OnGetZipFirstDiskEventHandler OnGetZipFirstDisk
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                onGetZipFirstDiskEvent += value;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                onGetZipFirstDiskEvent -= value;
            }
        }

        public event ITurboSearchXEvents_OnGetZipNextDiskEventHandler OnGetZipNextDisk
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                onGetZipNextDiskEvent += value;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                onGetZipNextDiskEvent -= value;
            }
        }

        public event ITurboSearchXEvents_OnGetZipLastDiskEventHandler OnGetZipLastDisk
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                onGetZipLastDiskEvent += value;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                onGetZipLastDiskEvent -= value;
            }
        }

        public event ITurboSearchXEvents_OnMatchEventHandler OnMatch
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                onMatchEvent += value;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                onMatchEvent -= value;
            }
        }

        public event ITurboSearchXEvents_OnMatchInFileEventHandler OnMatchInFile
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                onMatchInFileEvent += value;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                onMatchInFileEvent -= value;
            }
        }

        public event ITurboSearchXEvents_OnSearchBeginEventHandler OnSearchBegin
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                onSearchBeginEvent += value;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                onSearchBeginEvent -= value;
            }
        }

        public event ITurboSearchXEvents_OnSearchEndEventHandler OnSearchEnd
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                onSearchEndEvent += value;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                onSearchEndEvent -= value;
            }
        }

        public event ITurboSearchXEvents_OnFinishEventHandler OnFinish
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                onFinishEvent += value;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                onFinishEvent -= value;
            }
        }
        
        public event ITurboSearchXEvents_OnGetPasswordEventHandler OnGetPassword
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                onGetPasswordEvent += value;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                onGetPasswordEvent -= value;
            }
        }
        
        public event ITurboSearchXEvents_OnNextVolumeEventHandler OnNextVolume
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                onNextVolumeEvent += value;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                onNextVolumeEvent -= value;
            }
        }

        public event ITurboSearchXEvents_OnProgressEventHandler OnProgress
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                onProgressEvent += value;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                onProgressEvent -= value;
            }
        }
        
        public event ITurboSearchXEvents_OnElapsedTimeEventHandler OnElapsedTime
        {
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                onElapsedTimeEvent += value;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                onElapsedTimeEvent -= value;
            }
        }
        
        /// <summary>
        /// The search runs inside the component. Results come back only through the events wired up
        /// in CreateSink.
        /// </summary>
        public virtual void Search()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("Search", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.Search();
        }
        /// <summary>
        /// This toggles one ztvSearchTypes entry; GetSearchTypeState reads the same entry back.
        /// </summary>
        public virtual void SetSearchTypeState(ztvSearchTypes search_Type, bool value)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetSearchTypeState", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.SetSearchTypeState(search_Type, value);
        }
        
        public virtual string ArcTypeName()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("ArcTypeName", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.ArcTypeName();
        }
        public virtual string GetFileType(string fileName)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetFileType", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetFileType(fileName);
        }
        public virtual void AboutBox()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("AboutBox", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.AboutBox();
        }
        public virtual void SetAttributeState(ztvFileAttr attr, bool value)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetAttributeState", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.SetAttributeState(attr, value);
        }
        public virtual void SetAttributeExState(ztvFileAttr attr, bool value)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetAttributeExState", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.SetAttributeExState(attr, value);
        }
        public virtual bool GetAttributeState(ztvFileAttr attr)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetAttributeState", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetAttributeState(attr);
        }
        public virtual bool GetAttributeExState(ztvFileAttr attr)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetAttributeExState", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetAttributeExState(attr);
        }
        public virtual bool GetSearchTypeState(ztvSearchTypes searchType)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetSearchTypeState", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetSearchTypeState(searchType);
        }
        /// <summary>
        /// The code is passed to the component unchanged, and its returned string is returned as
        /// is.
        /// </summary>
        public virtual string GetZtvStr(int code)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetZtvStr", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetZtvStr(code);
        }

        // --------------------------------------------------
        protected override void CreateSink()
        {
            // Create the event multicaster and connect to the connection point.
            try 
            {
                // The sink object must exist before the cookie is made, because
                // ConnectionPointCookie registers this instance with the component's connection
                // point for ITurboSearchXEvents.
                eventMulticaster = new AxTurboSearchXEventMulticaster(this);
                // Any failure here is swallowed. The control then works for properties and
                // methods, but no events ever reach the handlers below.
                cookie = new ConnectionPointCookie(ocx, eventMulticaster, typeof(ZTVXSuite.ITurboSearchXEvents));
            }
            catch (Exception) 
            {
            }
        }

        protected override void DetachSink()
        {
            // Disconnect from the connection point.
            try
            {
                // If CreateSink never got as far as making the cookie, cookie is null here. The
                // catch keeps DetachSink from throwing in that case.
                cookie.Disconnect();
            }
            catch (Exception)
            {
            }
        }

        protected override void AttachInterfaces()
        {
            // Get an instance of the underlying ActiveX control.
            try 
            {
                // If the cast or GetOcx fails, the exception is swallowed and ocx stays null. From
                // then on every property and method on this control throws
                // InvalidActiveXStateException instead of reaching the component.
                ocx = (ZTVXSuite.ITurboSearchX)GetOcx();
            }
            catch (Exception) 
            {
            }
        }
                
        // --------------------------------------------------        
        internal void RaiseOnOnNestedTarFile(System.Object sender, ITurboSearchXEvents_OnNestedTarFileEvent e) 
        {
            // An event with no subscribers is skipped, so component events that nobody handles are
            // dropped without error.
            if (onNestedTarFileEvent != null)
            {
                onNestedTarFileEvent(sender, e);
            }
        }

        internal void RaiseOnOnError(System.Object sender, ITurboSearchXEvents_OnErrorEvent e) 
        {
            if (onErrorEvent != null)
            {
                onErrorEvent(sender, e);
            }
        }

        internal void RaiseOnOnActivate(System.Object sender, System.EventArgs e) 
        {
            if (onActivateEvent != null)
            {
                onActivateEvent(sender, e);
            }
        }

        internal void RaiseOnOnChangeDir(System.Object sender, ITurboSearchXEvents_OnChangeDirEvent e) 
        {
            if (onChangeDirEvent != null)
            {
                onChangeDirEvent(sender, e);
            }
        }

        internal void RaiseOnOnChangeSearchFile(System.Object sender, ITurboSearchXEvents_OnChangeSearchFileEvent e) 
        {
            if (onChangeSearchFileEvent != null)
            {
                onChangeSearchFileEvent(sender, e);
            }
        }

        internal void RaiseOnOnDeactivate(System.Object sender, System.EventArgs e) 
        {
            if (onDeactivateEvent != null)
            {
                onDeactivateEvent(sender, e);
            }
        }

        internal void RaiseOnOnExcludeFile(System.Object sender, ITurboSearchXEvents_OnExcludeFileEvent e) 
        {
            if (onExcludeFileEvent != null)
            {
                onExcludeFileEvent(sender, e);
            }
        }

        internal void RaiseOnOnGetZipFirstDisk(System.Object sender, ITurboSearchXEvents_OnGetZipFirstDiskEvent e) 
        {
            if (onGetZipFirstDiskEvent != null)
            {
                onGetZipFirstDiskEvent(sender, e);
            }
        }

        internal void RaiseOnOnGetZipNextDisk(System.Object sender, ITurboSearchXEvents_OnGetZipNextDiskEvent e) 
        {
            if (onGetZipNextDiskEvent != null)
            {
                onGetZipNextDiskEvent(sender, e);
            }
        }

        internal void RaiseOnOnGetZipLastDisk(System.Object sender, ITurboSearchXEvents_OnGetZipLastDiskEvent e) 
        {
            if (onGetZipLastDiskEvent != null)
            {
                onGetZipLastDiskEvent(sender, e);
            }
        }

        internal void RaiseOnOnMatch(System.Object sender, ITurboSearchXEvents_OnMatchEvent e) 
        {
            if (onMatchEvent != null)
            {
                onMatchEvent(sender, e);
            }
        }

        internal void RaiseOnOnMatchInFile(System.Object sender, ITurboSearchXEvents_OnMatchInFileEvent e) 
        {
            if (onMatchInFileEvent != null)
            {
                onMatchInFileEvent(sender, e);
            }
        }

        internal void RaiseOnOnSearchBegin(System.Object sender, ITurboSearchXEvents_OnSearchBeginEvent e) 
        {
            if (onSearchBeginEvent != null)
            {
                onSearchBeginEvent(sender, e);
            }
        }

        internal void RaiseOnOnSearchEnd(System.Object sender, ITurboSearchXEvents_OnSearchEndEvent e) 
        {
            if (onSearchEndEvent != null)
            {
                onSearchEndEvent(sender, e);
            }
        }

        internal void RaiseOnOnFinish(System.Object sender, ITurboSearchXEvents_OnFinishEvent e) 
        {
            if (onFinishEvent != null)
            {
                onFinishEvent(sender, e);
            }
        }

        /// <summary>
        /// Handlers receive the component's own event-args object. Anything they set on it is
        /// visible to the component only if that type carries the value back, and the wrapper does
        /// not copy anything.
        /// </summary>
        internal void RaiseOnOnGetPassword(System.Object sender, ITurboSearchXEvents_OnGetPasswordEvent e) 
        {
            if (onGetPasswordEvent != null)
            {
                onGetPasswordEvent(sender, e);
            }
        }

        internal void RaiseOnOnNextVolume(System.Object sender, ITurboSearchXEvents_OnNextVolumeEvent e) 
        {
            if (onNextVolumeEvent != null)
            {
                onNextVolumeEvent(sender, e);
            }
        }

        internal void RaiseOnOnProgress(System.Object sender, ITurboSearchXEvents_OnProgressEvent e) 
        {
            if (onProgressEvent != null)
            {
                onProgressEvent(sender, e);
            }
        }

        internal void RaiseOnOnElapsedTime(System.Object sender, ITurboSearchXEvents_OnElapsedTimeEvent e) 
        {
            if (onElapsedTimeEvent != null)
            {
                onElapsedTimeEvent(sender, e);
            }
        }
    }
}
