/*
 * Declares the COM contract of a search control. ITurboSearchX holds the calls made into the
 * control. ITurboSearchXEvents is the dispatch interface the control invokes to report
 * directories, matches, progress and errors, and to ask for passwords, volumes and confirmations.
 * Flags are switched one at a time with the Set…State methods and read back with the matching
 * Get…State methods. Several events take ref parameters that let the handler cancel, supply a
 * password or volume name, or decide whether a file is searched.
 */
namespace ZTVXSuite
{
    using System.Runtime.InteropServices;
    
    
    [ComImport()]
    [Guid("491EA504-2ED1-421F-97C0-94A966E97B8E")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public partial interface ITurboSearchX
    {
        
        /// <summary>
        /// DispIds here are mostly hexadecimal: 0xc9 is 201 and 0xcb is 203.
        /// </summary>
        [DispId(0xc9)]
        void Search();

        [DispId(0xcb)]
        void SetSearchTypeState(
                        [In()] ztvSearchTypes Search_Type, 
                        [In()] bool Value);

        [DispId(0xe3)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string ArcTypeName();

        [DispId(0xE7)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetFileType(
                        [In()] [MarshalAs(UnmanagedType.BStr)] string FileName);

        /// <summary>
        /// -552 is the standard automation DispId for an About box.
        /// </summary>
        [DispId(-552)]
        void AboutBox();

        /// <summary>
        /// SetAttributeState (0xF8) and SetAttributeExState (0xF9) are separate flag sets keyed by
        /// ztvFileAttr. They are read back through GetAttributeState (0x124) and
        /// GetAttributeExState (0x125) respectively.
        /// </summary>
        [DispId(0xF8)]
        void SetAttributeState(
                        [In()] ztvFileAttr Attr, 
                        [In()] bool Value);

        [DispId(0xF9)]
        void SetAttributeExState(
                        [In()] ztvFileAttr Attr, 
                        [In()] bool Value);

        [DispId(0x124)]
        bool GetAttributeState(
                        [In()] ztvFileAttr Attr);

        [DispId(0x125)]
        bool GetAttributeExState(
                        [In()] ztvFileAttr Attr);

        [DispId(0x126)]
        bool GetSearchTypeState([In()] ztvSearchTypes SearchType);

        [DispId(0x127)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetZtvStr([In()] int Code);
    }
    
    /// <summary>
    /// This is a dispatch-only interface, so member order does not matter; only the DispIds do. Its
    /// DispIds may repeat those of ITurboSearchX (0xc9 is both Search and OnError) because each
    /// interface has its own dispatch table.
    /// </summary>
    [ComImport()]
    [Guid("8F99AB23-1FB1-4045-99C4-735D5E2D2386")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface ITurboSearchXEvents
    {
        
        [DispId(0xda)]
        void OnNestedTarFile(
                        [In()] [MarshalAs(UnmanagedType.BStr)] string FileName, 
                        [In()] [Out()] ref bool doUnTar);

        [DispId(0xc9)]
        void OnError(
                        [In()] [MarshalAs(UnmanagedType.BStr)] string FileName, 
                        [In()] [MarshalAs(UnmanagedType.BStr)] string ExtendedMsg, 
                        [In()] [MarshalAs(UnmanagedType.BStr)] string VolumeID, 
                        [In()] int ECode);

        [DispId(0xca)]
        void OnActivate();

        [DispId(0xcb)]
        void OnChangeDir([In()] [MarshalAs(UnmanagedType.BStr)] string Dir);

        [DispId(0xcc)]
        void OnChangeSearchFile([In()] [MarshalAs(UnmanagedType.BStr)] string FileName);

        [DispId(0xcd)]
        void OnDeactivate();

        [DispId(0xce)]
        void OnExcludeFile([In()] [MarshalAs(UnmanagedType.BStr)] string FileName);

        [DispId(0xcf)]
        void OnGetZipFirstDisk([In()] [Out()] ref bool Cancel);

        [DispId(0xd0)]
        void OnGetZipNextDisk(
                        [In()] [MarshalAs(UnmanagedType.BStr)] string VolumeName, 
                        [In()] [Out()] ref bool Cancel);

        [DispId(0xd1)]
        void OnGetZipLastDisk([In()] [Out()] ref bool Cancel);

        /// <summary>
        /// 210 is written in decimal; it equals 0xd2 and fills the gap between OnGetZipLastDisk
        /// (0xd1) and OnMatchInFile (0xd3).
        /// </summary>
        [DispId(210)]
        void OnMatch(
                        [In()] [MarshalAs(UnmanagedType.BStr)] string FileName, 
                        [In()] int Offset);

        [DispId(0xd3)]
        void OnMatchInFile([In()] [MarshalAs(UnmanagedType.BStr)] string SearchFile);

        /// <summary>
        /// SearchThisFile is returned to the caller, so the handler can skip the file named in
        /// FileName.
        /// </summary>
        [DispId(0xd4)]
        void OnSearchBegin(
                        [In()] [MarshalAs(UnmanagedType.BStr)] string FileName, 
                        [In()] int Count, 
                        [In()] [Out()] ref bool SearchThisFile);

        [DispId(0xd5)]
        void OnSearchEnd([In()] int matches);

        [DispId(0xd6)]
        void OnFinish(
                        [In()] int Files, 
                        [In()] int matches, 
                        [In()] int Bytes);

        /// <summary>
        /// Both Password and TryAgain are in/out. The handler can supply a password and also report
        /// whether another attempt should be made.
        /// </summary>
        [DispId(0xd7)]
        void OnGetPassword(
                        [In()] [MarshalAs(UnmanagedType.BStr)] string FileName, 
                        [In()] [Out()] [MarshalAs(UnmanagedType.BStr)] ref string Password, 
                        [In()] [Out()] ref bool TryAgain);

        /// <summary>
        /// VolumeName is in/out, so the handler may substitute a different volume name, alongside
        /// the fExists flag and Cancel.
        /// </summary>
        [DispId(0xd8)]
        void OnNextVolume(
                        [In()] [Out()] [MarshalAs(UnmanagedType.BStr)] ref string VolumeName, 
                        [In()] int VolumeID, 
                        [In()] bool fExists, 
                        [In()] [Out()] ref bool Cancel);

        [DispId(0xdb)]
        void OnProgress(
                        [In()] short ProgressByFile, 
                        [In()] short ProgressByArchive);

        [DispId(0xd9)]
        void OnElapsedTime([In()] float ElapsedTime);
    }
    
    /// <summary>
    /// This delegate matches ITurboSearchXEvents.OnActivate and is hidden from COM by
    /// ComVisible(false).
    /// </summary>
    [ComVisible(false)]
    public delegate void ITurboSearchXEvents_OnActivateEventHandler();
}
