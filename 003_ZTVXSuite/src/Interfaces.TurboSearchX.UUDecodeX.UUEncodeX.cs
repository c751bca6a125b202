/*
 * Declares the managed side of a COM component set: dual interfaces for decoding and encoding, the
 * dispatch-only event interfaces each one raises, and delegate types shaped like single events.
 * Methods on IUUDecodeX and IUUEncodeX have no managed bodies; the runtime forwards each call to
 * the COM object and marshals strings as BSTRs. Event interfaces are reached only through
 * IDispatch, so every call is routed by its DispId rather than by its name or its place in the
 * declaration. Parameters marked In and Out by reference let a handler write a value that the
 * caller reads back once the call returns. The delegates are hidden from COM and repeat event
 * signatures for managed subscribers.
 */
namespace ZTVXSuite
{
    /// <summary>
    /// Takes no arguments, so a handler only learns that the deactivate event happened.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void ITurboSearchXEvents_OnDeactivateEventHandler();

    /// <summary>
    /// The elapsed time arrives as a single-precision float; no unit is fixed by this signature.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void ITurboSearchXEvents_OnElapsedTimeEventHandler([System.Runtime.InteropServices.In]float ElapsedTime);

    /// <summary>
    /// Reports the finish of a search with three plain ints for files, matches and bytes, so each
    /// total is capped at int.MaxValue.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void ITurboSearchXEvents_OnFinishEventHandler([System.Runtime.InteropServices.In]int Files, [System.Runtime.InteropServices.In]int matches, [System.Runtime.InteropServices.In]int Bytes);

    /// <summary>
    /// Cancel is passed In and Out by reference: the handler receives the current flag and may set
    /// it, and the raiser reads the new value after the call.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void ITurboSearchXEvents_OnGetZipFirstDiskEventHandler([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out]ref bool Cancel);

    /// <summary>
    /// Same shape as the first-disk handler, with Cancel again written back to the raiser.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void ITurboSearchXEvents_OnGetZipLastDiskEventHandler([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out]ref bool Cancel);

    /// <summary>
    /// Two progress figures arrive as shorts, one for the current file and one for the whole
    /// archive, each limited to the short range.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void ITurboSearchXEvents_OnProgressEventHandler([System.Runtime.InteropServices.In]short ProgressByFile, [System.Runtime.InteropServices.In]short ProgressByArchive);

    /// <summary>
    /// Carries only the match count when a search ends.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void ITurboSearchXEvents_OnSearchEndEventHandler([System.Runtime.InteropServices.In]int matches);

    /// <summary>
    /// FDual with FDispatchable lets callers bind either through the vtable or through IDispatch;
    /// for vtable calls the order of the members below sets their slots, so reordering or inserting
    /// members would route calls to the wrong method.
    /// </summary>
    [System.Runtime.InteropServices.ComImport, System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | System.Runtime.InteropServices.TypeLibTypeFlags.FDual), System.Runtime.InteropServices.Guid("2E517B52-33B2-42C9-ACA2-6A204FBA7EB3")]
    public interface IUUDecodeX
    {
        /// <summary>
        /// Returns an int from the component with no managed body; InternalCall leaves the call
        /// entirely to the COM object.
        /// </summary>
        [System.Runtime.InteropServices.DispId(209), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int Extract();

        /// <summary>
        /// The BStr return attribute has the marshaller turn the returned BSTR into a managed
        /// string and free the native copy.
        /// </summary>
        [System.Runtime.InteropServices.DispId(222), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string ArcTypeName();

        /// <summary>
        /// FileName goes in as a BSTR and is only read, since it is marked In and passed by value.
        /// </summary>
        [System.Runtime.InteropServices.DispId(226), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string GetFileType([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]string FileName);

        /// <summary>
        /// Uses a negative DispId, and IUUEncodeX gives its AboutBox the same one, so late-bound
        /// callers reach both by one number.
        /// </summary>
        [System.Runtime.InteropServices.DispId(-552), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void AboutBox();

        /// <summary>
        /// Returns a plain int count from the component.
        /// </summary>
        [System.Runtime.InteropServices.DispId(285), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int Count();

        /// <summary>
        /// Takes an int code and returns the component's text for it as a managed string.
        /// </summary>
        [System.Runtime.InteropServices.DispId(288), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string GetZtvStr([System.Runtime.InteropServices.In]int Code);

        /// <summary>
        /// Returns the extracted content as one BSTR converted to a managed string.
        /// </summary>
        [System.Runtime.InteropServices.DispId(290), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string ExtractToString();

        /// <summary>
        /// UnmanagedType.Struct marshals the return as a VARIANT, so the managed caller gets an
        /// object whose runtime type depends on what the component puts in it.
        /// </summary>
        [System.Runtime.InteropServices.DispId(291), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        object ExtractToMem();

        /// <summary>
        /// Takes a file name and a destination given as an int; the int is passed as is, with no
        /// marshalling of the memory behind it.
        /// </summary>
        [System.Runtime.InteropServices.DispId(275), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void ExtractToPointer([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]string FName, [System.Runtime.InteropServices.In]int Ptr);
    }

    /// <summary>
    /// InterfaceIsIDispatch makes this a pure dispinterface: the component invokes handlers through
    /// IDispatch by DispId, so DispIds must match the component's numbering even though the methods
    /// return nothing.
    /// </summary>
    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    [System.Runtime.InteropServices.InterfaceType(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
    [System.Runtime.InteropServices.Guid("92E30450-D059-4770-B8FB-E714D9DB84A0")]
    public interface IUUDecodeXEvents
    {
        /// <summary>
        /// PreserveSig on each event keeps the declared void signature instead of HRESULT
        /// translation, so a failing handler does not turn into an exception in the raiser's call.
        /// </summary>
        [System.Runtime.InteropServices.DispId(201), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.PreserveSig]
        void OnActivate();

        [System.Runtime.InteropServices.DispId(202), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.PreserveSig]
        void OnDeactivate();

        /// <summary>
        /// Extract is In and Out by reference: the handler sees the component's proposed value for
        /// this file and may change it before the call returns.
        /// </summary>
        [System.Runtime.InteropServices.DispId(203), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.PreserveSig]
        void OnBegin([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]string FileName, [System.Runtime.InteropServices.In]int Count, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out]ref bool Extract);

        /// <summary>
        /// CRC_PASS reports the outcome of the check for the finished file as a bool.
        /// </summary>
        [System.Runtime.InteropServices.DispId(204), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.PreserveSig]
        void OnEnd([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]string FileName, [System.Runtime.InteropServices.In]bool CRC_PASS);

        /// <summary>
        /// Passes three BSTR strings and an int error code; all are input only, so the handler
        /// cannot change them.
        /// </summary>
        [System.Runtime.InteropServices.DispId(205), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.PreserveSig]
        void OnError([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]string FileName, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]string ExtendedMsg, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]string VolumeID, [System.Runtime.InteropServices.In]int ECode);

        /// <summary>
        /// Matches IUUDecodeXEvents_OnProgressEventHandler exactly, so a managed subscriber of that
        /// delegate receives the same two shorts.
        /// </summary>
        [System.Runtime.InteropServices.DispId(206), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.PreserveSig]
        void OnProgress([System.Runtime.InteropServices.In]short ProgressByFile, [System.Runtime.InteropServices.In]short ProgressByArchive);

        /// <summary>
        /// Both NewFileName and OverwriteMode come back to the component: a handler may supply a
        /// different target name, choose an overwrite mode, or both. FDate crosses as a COM date
        /// and FSize as an int, so the size field is capped at int.MaxValue.
        /// </summary>
        [System.Runtime.InteropServices.DispId(207), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.PreserveSig]
        void OnFileExists([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]string FileName, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]ref string NewFileName, [System.Runtime.InteropServices.In]int FSize, [System.Runtime.InteropServices.In]System.DateTime FDate, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out]ref ztvOverwriteMode OverwriteMode);

        /// <summary>
        /// VolumeName and Cancel are written back, so a handler can point to another volume file or
        /// stop; fExists tells the handler whether the proposed volume is present.
        /// </summary>
        [System.Runtime.InteropServices.DispId(208), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.PreserveSig]
        void OnNextVolume([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]ref string VolumeName, [System.Runtime.InteropServices.In]int VolumeID, [System.Runtime.InteropServices.In]bool fExists, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out]ref bool Cancel);

        /// <summary>
        /// Shares DispId 209 with IUUDecodeX.Extract without conflict, because DispIds are looked
        /// up per interface.
        /// </summary>
        [System.Runtime.InteropServices.DispId(209), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.PreserveSig]
        void OnElapsedTime([System.Runtime.InteropServices.In]float ElapsedTime);
    }

    /// <summary>
    /// Mirrors OnActivate's empty signature so managed code can subscribe with an ordinary
    /// delegate.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void IUUDecodeXEvents_OnActivateEventHandler();

    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void IUUDecodeXEvents_OnDeactivateEventHandler();

    /// <summary>
    /// Same float signature as the ElapsedTime events in the other event sets, so one method can
    /// serve all three delegate types.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void IUUDecodeXEvents_OnElapsedTimeEventHandler([System.Runtime.InteropServices.In]float ElapsedTime);

    /// <summary>
    /// Carries the same two short progress values as IUUDecodeXEvents.OnProgress.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void IUUDecodeXEvents_OnProgressEventHandler([System.Runtime.InteropServices.In]short ProgressByFile, [System.Runtime.InteropServices.In]short ProgressByArchive);

    [System.Runtime.InteropServices.ComImport, System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | System.Runtime.InteropServices.TypeLibTypeFlags.FDual), System.Runtime.InteropServices.Guid("1964FEF3-1B34-4F5D-B619-4CB48EE5691E")]
    public partial interface IUUEncodeX
    {
        /// <summary>
        /// Returns an int from the component; like the other methods here it has no managed body.
        /// </summary>
        [System.Runtime.InteropServices.DispId(212), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int Compress();

        /// <summary>
        /// Takes a ztvArcType value and returns a bool answer from the component for that archive
        /// type.
        /// </summary>
        [System.Runtime.InteropServices.DispId(213), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool IsPasswordSupported([System.Runtime.InteropServices.In]ztvArcType ArcType);

        /// <summary>
        /// Has a different DispId from IUUDecodeX.ArcTypeName, so late-bound callers must use each
        /// interface's own number.
        /// </summary>
        [System.Runtime.InteropServices.DispId(229), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string ArcTypeName();

        /// <summary>
        /// Shares its negative DispId with IUUDecodeX.AboutBox.
        /// </summary>
        [System.Runtime.InteropServices.DispId(-552), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void AboutBox();

        /// <summary>
        /// Takes a ztvCompressMethod value and returns a bool state for it from the component.
        /// </summary>
        [System.Runtime.InteropServices.DispId(297), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool GetCompressMethodState([System.Runtime.InteropServices.In]ztvCompressMethod CM);

        /// <summary>
        /// Same signature as IUUDecodeX.GetZtvStr but reached through DispId 299 on this interface.
        /// </summary>
        [System.Runtime.InteropServices.DispId(299), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string GetZtvStr([System.Runtime.InteropServices.In]int Code);
    }

    /// <summary>
    /// Event DispIds here do not follow declaration order, for example OnDeleteFile at 209 sits
    /// between 201 and 202; only the numbers matter to dispatch, so they must stay as they are if
    /// the methods are moved.
    /// </summary>
    [System.Runtime.InteropServices.ComImport, System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable), System.Runtime.InteropServices.Guid("0D6C9F59-D05F-4E16-A048-7A82B8714347"), System.Runtime.InteropServices.InterfaceType(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
    public interface IUUEncodeXEvents
    {
        /// <summary>
        /// Has the same signature as IUUDecodeXEvents.OnBegin, including the Extract flag the
        /// handler may write back.
        /// </summary>
        [System.Runtime.InteropServices.DispId(201), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.PreserveSig]
        void OnBegin([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]string FileName, [System.Runtime.InteropServices.In]int Count, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out]ref bool Extract);

        /// <summary>
        /// Count and MaxCount arrive as ints with the file name, giving the handler a position out
        /// of a total.
        /// </summary>
        [System.Runtime.InteropServices.DispId(209), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.PreserveSig]
        void OnDeleteFile([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]string FileName, [System.Runtime.InteropServices.In]int Count, [System.Runtime.InteropServices.In]int MaxCount);

        [System.Runtime.InteropServices.DispId(202), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.PreserveSig]
        void OnEnd([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]string FileName, [System.Runtime.InteropServices.In]bool CRC_PASS);

        [System.Runtime.InteropServices.DispId(203), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.PreserveSig]
        void OnError([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]string FileName, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]string ExtendedMsg, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]string VolumeID, [System.Runtime.InteropServices.In]int ECode);

        /// <summary>
        /// Unlike the decoder's version, only OverwriteMode is written back; there is no new-name
        /// parameter, so a handler can choose how to overwrite but not redirect the file.
        /// </summary>
        [System.Runtime.InteropServices.DispId(204), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.PreserveSig]
        void OnFileExists([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]string FileName, [System.Runtime.InteropServices.In]System.DateTime FileDate, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out]ref ztvOverwriteMode OverwriteMode);

        /// <summary>
        /// Reports each directory as a BSTR; the handler gets the path and returns nothing.
        /// </summary>
        [System.Runtime.InteropServices.DispId(211), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.PreserveSig]
        void OnRecurseDir([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]string Directory);

        /// <summary>
        /// WriteToFile is In and Out: the handler receives the component's value for the archive
        /// that cannot be written and may change it.
        /// </summary>
        [System.Runtime.InteropServices.DispId(205), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.PreserveSig]
        void OnNonWriteableArchive([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]string ArchiveFile, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out]ref bool WriteToFile);

        [System.Runtime.InteropServices.DispId(206), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.PreserveSig]
        void OnProgress([System.Runtime.InteropServices.In]short ProgressByFile, [System.Runtime.InteropServices.In]short ProgressByArchive);

        [System.Runtime.InteropServices.DispId(207), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.PreserveSig]
        void OnActivate();

        [System.Runtime.InteropServices.DispId(208), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.PreserveSig]
        void OnDeactivate();

        /// <summary>
        /// Uses DispId 212, the same number as IUUEncodeX.Compress, which causes no clash since the
        /// two sit on different interfaces.
        /// </summary>
        [System.Runtime.InteropServices.DispId(212), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.PreserveSig]
        void OnElapsedTime([System.Runtime.InteropServices.In]float ElapsedTime);

        /// <summary>
        /// FilesSize is passed as a string rather than a number, while FilesCount is an int.
        /// </summary>
        [System.Runtime.InteropServices.DispId(210), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.PreserveSig]
        void OnFileScanStatus([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]string FileName, [System.Runtime.InteropServices.In]int FilesCount, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]string FilesSize);
    }

    /// <summary>
    /// Empty signature that mirrors IUUEncodeXEvents.OnActivate for managed subscribers.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void IUUEncodeXEvents_OnActivateEventHandler();

    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void IUUEncodeXEvents_OnDeactivateEventHandler();

    /// <summary>
    /// Float signature that matches IUUEncodeXEvents.OnElapsedTime.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void IUUEncodeXEvents_OnElapsedTimeEventHandler([System.Runtime.InteropServices.In]float ElapsedTime);

    /// <summary>
    /// Two short progress values, matching IUUEncodeXEvents.OnProgress and the decoder's progress
    /// delegate.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void IUUEncodeXEvents_OnProgressEventHandler([System.Runtime.InteropServices.In]short ProgressByFile, [System.Runtime.InteropServices.In]short ProgressByArchive);
}
