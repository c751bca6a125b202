/*
 * Declares the managed side of a COM archive component: the IZipTVX interface that callers invoke,
 * the IZipTVXEvents dispatch interface that the component calls back on, and delegate types that
 * copy the parameter lists of those callbacks and of the splitter's events. Strings cross the
 * boundary as BSTRs. The ref bool parameters are in/out, so a value a handler assigns is passed
 * back to the calling component. ComVisible(false) keeps the delegates out of any exported type
 * library.
 */
namespace ZTVXSuite
{
    using System.Runtime.InteropServices;
    
    /// <summary>
    /// Abort is passed by reference, so a handler's assignment reaches the code that raised the
    /// event.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void IZipSplitterXEvents_OnDiskWriteProtectErrEventHandler([In] [Out] ref  bool Abort);

    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void IZipSplitterXEvents_OnElapsedTimeEventHandler([In] float ElapsedTime);

    /// <summary>
    /// Both progress values are 16-bit shorts, matching the COM signature, so handlers must not
    /// assume an int range.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void IZipSplitterXEvents_OnProgressEventHandler([In] short ProgressByFile, [In] short ProgressByArchive);

    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void IZipSplitterXEvents_OnReadEventHandler([In] int Offset, [In] int Filenum);

    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void IZipSplitterXEvents_OnSplitEndEventHandler([In] int VolumesCreated);

    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void IZipSplitterXEvents_OnSplitProgressEventHandler([In] short ByFile, [In] short ByArchive);

    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void IZipSplitterXEvents_OnTmpFileMoveEndEventHandler();

    [Guid("614D0B66-A190-4136-8E6C-0E6AE352A5B9")]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    [ComImport()]
    public partial interface IZipTVX
    {
        /// <summary>
        /// ComImport with the dual flags means calls may bind through the vtable, whose slots
        /// follow declaration order here rather than DispId order. Reordering, inserting or sorting
        /// members would shift every later slot and call the wrong native method.
        /// </summary>
        [DispId(201)]
        [return: MarshalAs(UnmanagedType.Interface)]
        StdVCL.IStrings FilesInArchive();
        [DispId(202)]
        bool Activate();
        [DispId(204)]
        bool GetFileInfo([In, MarshalAs(UnmanagedType.BStr)] string FileName);
        [DispId(205)]
        int GetFileCrc([In, MarshalAs(UnmanagedType.BStr)] string FileName);
        [DispId(208)]
        System.DateTime GetFileDate([In, MarshalAs(UnmanagedType.BStr)] string FileName);
        [DispId(217)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string ArcTypeName();
        [DispId(218)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string FileAttrToString([In] int Attr, [In] short PadChar);
        [DispId(221)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetFileType([In, MarshalAs(UnmanagedType.BStr)] string FileName);
        [DispId(222)]
        bool IsArcValid([In] ztvArcType ArcType);
        [DispId(223)]
        bool IsArcCompressable([In] ztvArcType ArcType);
        [DispId(224)]
        bool IsArcDecompressable([In] ztvArcType ArcType);
        [DispId(225)]
        bool IsArcSearchable([In] ztvArcType ArcType);
        [DispId(226)]
        bool IsArcVerifyable([In] ztvArcType ArcType);
        [DispId(227)]
        bool IsArcSplitable([In] ztvArcType ArcType);
        [DispId(228)]
        int IsArchiveExt([In, MarshalAs(UnmanagedType.BStr)] string Extension);
        [DispId(229)]
        bool IsCommentEditable([In] ztvArcType ArcType);
        [DispId(230)]
        bool IsZipped([In] ztvArcType ArcType);
        [DispId(238)]
        void SetAttributeState([In] ztvFileAttr Attr, [In] bool Value);
        [DispId(239)]
        void SetAttributeExState([In] ztvFileAttr Attr, [In] bool Value);
        /// <summary>
        /// -552 is the standard OLE dispatch id for an about box, not one of the component's own
        /// numbered ids.
        /// </summary>
        [DispId(-552)]
        void AboutBox();
        /// <summary>
        /// Sizes come back as BSTR text rather than integers, like the size arguments of OnTotals
        /// and the inputs of CalcRatio.
        /// </summary>
        [DispId(206)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetFileUnpackedSize([In, MarshalAs(UnmanagedType.BStr)] string FileName);
        [DispId(207)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetFilePackedSize([In, MarshalAs(UnmanagedType.BStr)] string FileName);
        [DispId(282)]
        int Count();
        [DispId(283)]
        bool GetAttributeState([In] ztvFileAttr Attr);
        [DispId(284)]
        bool GetAttributeExState([In] ztvFileAttr Attr);
        [DispId(285)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetZtvStr([In] int Code);
        [DispId(286)]
        short CalcRatio([In, MarshalAs(UnmanagedType.BStr)] string Pkd, [In, MarshalAs(UnmanagedType.BStr)] string UnPkd);
        /// <summary>
        /// DispId 203 sits last even though its number falls between 202 and 204, because its slot
        /// is fixed by position, not by number.
        /// </summary>
        [DispId(203)]
        bool IsUnSFXSupported([In] ztvArcType ArcType);
    }
    
    /// <summary>
    /// InterfaceIsIDispatch means the component raises these events through IDispatch::Invoke by
    /// DispId. Member order therefore does not matter, but each DispId must match the component's
    /// numbering exactly.
    /// </summary>
    [ComImport()]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [Guid("5295327E-BD7F-4A29-98DD-7F147DCFB22A")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    public interface IZipTVXEvents
    {
        [DispId(201)]
        void OnActivate();
        [DispId(202)]
        void OnDeactivate();
        [DispId(203)]
        void OnError([In, MarshalAs(UnmanagedType.BStr)] string FileName, [In, MarshalAs(UnmanagedType.BStr)] string ExtendedMsg, [In, MarshalAs(UnmanagedType.BStr)] string VolumeID, [In] int ECode);
        [DispId(204)]
        void OnGetZipFirstDisk([In, Out] ref bool Cancel);
        [DispId(205)]
        void OnGetZipNextDisk([In, MarshalAs(UnmanagedType.BStr)] string VolumeName, [In, Out] ref bool Cancel);
        [DispId(206)]
        void OnGetZipLastDisk([In, Out] ref bool Cancel);
        [DispId(207)]
        void OnInsertDisk([In, MarshalAs(UnmanagedType.BStr)] string VolumeName, [In, Out] ref bool Cancel);
        /// <summary>
        /// VolumeName is in/out, so a handler may replace the volume name as well as set Cancel.
        /// VolumeID and fExists are input only.
        /// </summary>
        [DispId(208)]
        void OnNextVolume([In, Out, MarshalAs(UnmanagedType.BStr)] ref string VolumeName, [In] int VolumeID, [In] bool fExists, [In, Out] ref bool Cancel);
        [DispId(209)]
        void OnRead([In] int Offset, [In] int Filenum);
        [DispId(210)]
        void OnReadBegin();
        [DispId(211)]
        void OnReadEnd();
        [DispId(212)]
        void OnReadFile([In, MarshalAs(UnmanagedType.BStr)] string FileName);
        /// <summary>
        /// Listed before DispId 213. On a dispatch-only interface, binding uses the id, so this
        /// order has no effect.
        /// </summary>
        [DispId(214)]
        void OnElapsedTime([In] float ElapsedTime);
        [DispId(213)]
        void OnTotals([In, MarshalAs(UnmanagedType.BStr)] string UnpackSize, [In, MarshalAs(UnmanagedType.BStr)] string PackSize, [In] int Ratio, [In] int NumFiles);
        [DispId(215)]
        void OnCorruptZipHeader([In] short HeadFlags, [In, Out] ref bool Cancel);
        [DispId(216)]
        void OnExcludeFile([In, MarshalAs(UnmanagedType.BStr)] string FileName);
    }
    
    /// <summary>
    /// These delegates share their signatures with the matching IZipTVXEvents methods, so a sink
    /// can forward arguments unchanged, including the ref Cancel flag.
    /// </summary>
    [ComVisible(false)]
    public delegate void IZipTVXEvents_OnActivateEventHandler();
    
    [ComVisible(false)]
    public delegate void IZipTVXEvents_OnCorruptZipHeaderEventHandler([In] short HeadFlags, [In, Out] ref bool Cancel);
    
    [ComVisible(false)]
    public delegate void IZipTVXEvents_OnDeactivateEventHandler();
    
    [ComVisible(false)]
    public delegate void IZipTVXEvents_OnElapsedTimeEventHandler([In] float ElapsedTime);
    
    [ComVisible(false)]
    public delegate void IZipTVXEvents_OnGetZipFirstDiskEventHandler([In, Out] ref bool Cancel);

    [ComVisible(false)]
    public delegate void IZipTVXEvents_OnGetZipLastDiskEventHandler([In, Out] ref bool Cancel);

    [ComVisible(false)]
    public delegate void IZipTVXEvents_OnReadBeginEventHandler();
    
    [ComVisible(false)]
    public delegate void IZipTVXEvents_OnReadEndEventHandler();
    
    [ComVisible(false)]
    public delegate void IZipTVXEvents_OnReadEventHandler([In] int Offset, [In] int Filenum);
}
