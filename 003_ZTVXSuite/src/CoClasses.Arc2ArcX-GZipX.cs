/*
 * Declares managed proxies for a set of COM controls, so that .NET code can create them and call
 * into them. Every method is extern and marked InternalCall, so it has no managed body and the
 * runtime forwards each call to the underlying COM object. Each class joins a creatable COM class
 * identity (its Guid) to the interfaces it implements. ComSourceInterfaces names the event
 * interface, so handlers attached through the matching _Event interface are connected to the
 * object's COM events. DispId values identify members for late-bound IDispatch calls. They differ
 * between classes for methods with the same name, so a DispId must not be copied from one class to
 * another.
 */
namespace ZTVXSuite
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, ClassInterface(ClassInterfaceType.None), ComSourceInterfaces("ZTVXSuite.IArc2ArcXEvents\0\0"), TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FLicensed | TypeLibTypeFlags.FControl), Guid("7E815D7F-B381-440C-AF9C-FFAE5B4619F8")]
    public partial class Arc2ArcXClass : IArc2ArcX, Arc2ArcX, IArc2ArcXEvents_Event
    {
        /// <summary>
        /// DispId -552 is the standard OLE ID reserved for a control's About box, so containers
        /// that invoke that ID reach this method; every class here repeats it.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(-552)]
        public virtual extern void AboutBox();
        /// <summary>
        /// Late-bound callers find Activate by DispId 0xc9, which is 201. Changing the number here
        /// or on any other member breaks callers that dispatch by ID.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xc9)]
        public virtual extern void Activate();
        /// <summary>
        /// The BStr return attribute converts the native BSTR to a managed string on the way back.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xd5)][return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string ArcTypeName();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x115)]
        public virtual extern int Count();
        /// <summary>
        /// DispId 280 is written in decimal and equals 0x118, the same ID that IArc2ArcX gives
        /// GetZtvStr below; the class and the interface must keep the same number.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(280)][return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetZtvStr([In] int Code);
    }

    [ComImport, ComSourceInterfaces("ZTVXSuite.IArchiveEditorXEvents\0\0"), ClassInterface(ClassInterfaceType.None), Guid("87B58F71-22A7-43DC-AFC2-52F086164567"), TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FLicensed | TypeLibTypeFlags.FControl)]
    public partial class ArchiveEditorXClass : IArchiveEditorX, ArchiveEditorX, IArchiveEditorXEvents_Event
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(-552)]
        public virtual extern void AboutBox();
        /// <summary>
        /// For COM interop, a bool return is marshaled by default as VARIANT_BOOL, where true is -1
        /// and false is 0, and becomes an ordinary managed bool.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xc9)]
        public virtual extern bool ArchiveChanged();
        /// <summary>
        /// All three strings are passed in only, as BSTRs. Changes the callee makes to them do not
        /// come back to the caller, and only the int result returns.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xca)]
        public virtual extern int BatchRenameFiles([In, MarshalAs(UnmanagedType.BStr)] string OldSpec, [MarshalAs(UnmanagedType.BStr), In] string NewSpec, [MarshalAs(UnmanagedType.BStr), In] string Path);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(270)]
        public virtual extern int GetFileCount();
        /// <summary>
        /// RollBack (0xcd), CommitUpdates (0xcc) and StartEdit (0xce) are not declared in ID order.
        /// That is harmless in a class, because calls map to interface members by identity, not by
        /// position here.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xcd)]
        public virtual extern void RollBack();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xcb)]
        public virtual extern bool RestoreRecord([In] int Index);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x11a)][return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetZtvStr([In] int Code);
        /// <summary>
        /// The ztvFileAttr enum crosses as its underlying integer value. GetAttributeState and
        /// SetAttributeState in this class share that type but use separate IDs 0x118 and 0xe8.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x118)]
        public virtual extern bool GetAttributeState([In] ztvFileAttr Attr);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xcc)]
        public virtual extern void CommitUpdates();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x11f)]
        public virtual extern bool RecordChanged([In] int Index);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xe8)]
        public virtual extern void SetAttributeState([In] ztvFileAttr Attr, [In] bool Value);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x116)]
        public virtual extern bool IsInitialized();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xce)]
        public virtual extern void StartEdit();
        /// <summary>
        /// get_FileName and set_FileName carry SpecialName and the same DispId 0x11b, so COM treats
        /// them as one indexed property: a property get and a property put on that ID, with Index
        /// choosing the entry.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x11b), SpecialName][return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string get_FileName([In] int Index);
        /// <summary>
        /// The setter must stay on 0x11b along with the getter. Giving it its own ID would split
        /// the property into two unrelated methods for late-bound callers.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x11b)]
        public virtual extern void set_FileName([In] int Index, [MarshalAs(UnmanagedType.BStr), In] string Value);
        /// <summary>
        /// DateTime crosses the COM boundary as an OLE Automation DATE, a double, and the marshaler
        /// converts it to and from DateTime in both the getter and the setter.
        /// </summary>
        [DispId(0x11d), MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        public virtual extern DateTime get_FileDateTime([In] int Index);
        /// <summary>
        /// Like the file name pair, the date getter and setter share DispId 0x11d and form one
        /// indexed property.
        /// </summary>
        [SpecialName, MethodImpl(MethodImplOptions.InternalCall), DispId(0x11d)]
        public virtual extern void set_FileDateTime([In] int Index, [In] DateTime Value);
    }

    /// <summary>
    /// ArchiveSplitterXClass is not partial, so this declaration holds every member the class has.
    /// </summary>
    [ComImport, ClassInterface(ClassInterfaceType.None), Guid("F26F1B0F-1A74-49D0-9C38-04F3E30CBAE2"), TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FLicensed | TypeLibTypeFlags.FControl), ComSourceInterfaces("ZTVXSuite.IArchiveSplitterXEvents\0\0")]
    public class ArchiveSplitterXClass : IArchiveSplitterX, ArchiveSplitterX, IArchiveSplitterXEvents_Event
    {
        [DispId(-552), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void AboutBox();
        /// <summary>
        /// ArcTypeName here uses DispId 0xd5, the same number Arc2ArcXClass uses. The match holds
        /// only for these two classes; BlakHoleXClass, FindFileXClass and GZipXClass use other IDs.
        /// </summary>
        [DispId(0xd5), MethodImpl(MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string ArcTypeName();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xc9)]
        public virtual extern void Activate();
        /// <summary>
        /// The three Str methods return BSTR text, while GetNumberOfVolumes at 0xd1 returns the
        /// count as a plain int.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xca)][return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetSizeOfArchiveStr();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xcb)][return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetVolumeSizeInBytesStr();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xd6)][return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetNumberOfVolumesStr();
        [DispId(0xd1), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int GetNumberOfVolumes();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xda)][return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetZtvStr([In] int Code);
        /// <summary>
        /// IsArcSplitable takes a ztvArcType enum value, passed as an integer, and returns a
        /// VARIANT_BOOL that becomes a bool.
        /// </summary>
        [DispId(0xdf), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool IsArcSplitable([In] ztvArcType ArcType);
    }

    [ComImport, Guid("85C7C44C-D629-451C-9515-BFAD99CC43C8"), ComSourceInterfaces("ZTVXSuite.IBlakHoleXEvents\0\0"), ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FLicensed | TypeLibTypeFlags.FControl)]
    public partial class BlakHoleXClass : IBlakHoleX, BlakHoleX, IBlakHoleXEvents_Event
    {
        /// <summary>
        /// Compress returns an int and has DispId 0xdc here, while GZipXClass uses 0xc9 for the
        /// same signature.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xdc)]
        public virtual extern int Compress();
        [DispId(0xdd), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool IsPasswordSupported([In] ztvArcType ArcType);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xe4)][return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string ArcTypeName();
        /// <summary>
        /// Attr is a raw int in this class and in GZipXClass, but in FindFileXClass it is the
        /// ztvFileAttr enum. PadChar is a 16-bit short, so a char argument needs an explicit cast,
        /// for example (short)' ' gives 32.
        /// </summary>
        [DispId(0xe5), MethodImpl(MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string FileAttrToString([In] int Attr, [In] short PadChar);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xe8)][return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetFileType([MarshalAs(UnmanagedType.BStr), In] string FileName);
        /// <summary>
        /// SetAttributeState (0xf9) and SetAttributeExState (250, which is 0xfa) take the same
        /// arguments but are separate members with separate IDs.
        /// </summary>
        [DispId(0xf9), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void SetAttributeState([In] ztvFileAttr Attr, [In] bool Value);
        [DispId(250), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void SetAttributeExState([In] ztvFileAttr Attr, [In] bool Value);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(-552)]
        public virtual extern void AboutBox();
        [DispId(0x122), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int Count();
        /// <summary>
        /// The Get counterparts sit at 0x123 and 0x124, apart from their setters at 0xf9 and 0xfa,
        /// so getters and setters cannot be paired by ID arithmetic.
        /// </summary>
        [DispId(0x123), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool GetAttributeState([In] ztvFileAttr Attr);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x124)]
        public virtual extern bool GetAttributeExState([In] ztvFileAttr Attr);
        /// <summary>
        /// GetCompressMethodState takes a ztvCompressMethod enum value, passed as an integer, and
        /// returns a VARIANT_BOOL that becomes a bool.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x125)]
        public virtual extern bool GetCompressMethodState([In] ztvCompressMethod CM);
        [DispId(0x126), MethodImpl(MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetZtvStr([In] int Code);
        /// <summary>
        /// CalcRatio takes two BSTR inputs and returns a 16-bit short. Any value outside the short
        /// range cannot come back through this signature.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x127)]
        public virtual extern short CalcRatio([MarshalAs(UnmanagedType.BStr), In] string Pkd, [MarshalAs(UnmanagedType.BStr), In] string UnPkd);
    }

    /// <summary>
    /// FileScanXClass is not partial, so this declaration holds every member the class has.
    /// </summary>
    [ComImport, ComSourceInterfaces("ZTVXSuite.IFileScanXEvents\0\0"), Guid("12E8DC5F-B41C-4F6C-9072-B7DA98F3A971"), ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FLicensed | TypeLibTypeFlags.FControl)]
    public class FileScanXClass : IFileScanX, FileScanX, IFileScanXEvents_Event
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xc9)][return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetFileAttrStr([In] ztvFileAttr Attr);
        /// <summary>
        /// Scan and Stop are separate dispatch members at 0xca and 0xcb. Neither takes arguments or
        /// returns a value.
        /// </summary>
        [DispId(0xca), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void Scan();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xcb)]
        public virtual extern void Stop();
        [DispId(0xcc), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void SetAttributeState([In] ztvFileAttr Attr, [In] bool Value);
        [DispId(0xcd), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void SetAttributeExState([In] ztvFileAttr Attr, [In] bool Value);
        [DispId(-552), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void AboutBox();
        [DispId(0xe2), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool GetAttributeState([In] ztvFileAttr Attr);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xe3)]
        public virtual extern bool GetAttributeExState([In] ztvFileAttr Attr);
        /// <summary>
        /// Files returns a COM interface pointer, wrapped in a runtime callable wrapper that
        /// implements StdVCL.IStrings. The native reference is released when the wrapper is
        /// collected or when Marshal.ReleaseComObject is called.
        /// </summary>
        [DispId(230), MethodImpl(MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern StdVCL.IStrings Files();
    }

    [ComImport, ComSourceInterfaces("ZTVXSuite.IFindFileXEvents\0\0"), ClassInterface(ClassInterfaceType.None), Guid("37346DDF-25C3-42C3-99AC-7C3D67D5B3C4"), TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FLicensed | TypeLibTypeFlags.FControl)]
    public partial class FindFileXClass : IFindFileX, FindFileX, IFindFileXEvents_Event
    {
        /// <summary>
        /// Find sits at DispId 0xca, takes no arguments and returns nothing.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xca)]
        public virtual extern void Find();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xd3)][return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string ArcTypeName();
        /// <summary>
        /// FileAttrToString in this class takes ztvFileAttr rather than int. Callers switching
        /// between classes must convert the argument.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xd4)][return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string FileAttrToString([In] ztvFileAttr Attr, [In] short PadChar);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xd7)][return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetFileType([MarshalAs(UnmanagedType.BStr), In] string FileName);
        [DispId(0xe8), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void SetAttributeState([In] ztvFileAttr Attr, [In] bool Value);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xe9)]
        public virtual extern void SetAttributeExState([In] ztvFileAttr Attr, [In] bool Value);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(-552)]
        public virtual extern void AboutBox();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x118)]
        public virtual extern bool GetAttributeState([In] ztvFileAttr Attr);
        [DispId(0x119), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool GetAttributeExState([In] ztvFileAttr Attr);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x11b)][return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetZtvStr([In] int Code);
        /// <summary>
        /// CalcRatio is 0x11c in this class, 0x127 in BlakHoleXClass and 0x128 in GZipXClass, even
        /// though the signature is the same.
        /// </summary>
        [DispId(0x11c), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern short CalcRatio([MarshalAs(UnmanagedType.BStr), In] string Pkd, [In, MarshalAs(UnmanagedType.BStr)] string UnPkd);
    }

    [ComImport, ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FLicensed | TypeLibTypeFlags.FControl), ComSourceInterfaces("ZTVXSuite.IGZipXEvents\0\0"), Guid("7DC6BC68-03A0-4C69-8B66-0A1746E8B6D5")]
    public partial class GZipXClass : IGZipX, GZipX, IGZipXEvents_Event
    {
        /// <summary>
        /// Compress in this class shares DispId 0xc9 with Activate in Arc2ArcXClass. IDs are scoped
        /// to each class, so the overlap does not clash.
        /// </summary>
        [DispId(0xc9), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int Compress();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xd7)]
        public virtual extern bool IsPasswordSupported([In] ztvArcType ArcType);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xe3)][return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string ArcTypeName();
        [DispId(0xe4), MethodImpl(MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string FileAttrToString([In] int Attr, [In] short PadChar);
        [DispId(0xe7), MethodImpl(MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetFileType([MarshalAs(UnmanagedType.BStr), In] string FileName);
        /// <summary>
        /// SetAttributeState and SetAttributeExState are 0xf8 and 0xf9 here, one below their
        /// BlakHoleXClass IDs, which again shows that IDs are per class.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xf8)]
        public virtual extern void SetAttributeState([In] ztvFileAttr Attr, [In] bool Value);
        [DispId(0xf9), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void SetAttributeExState([In] ztvFileAttr Attr, [In] bool Value);
        [DispId(-552), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void AboutBox();
        [DispId(0x123), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int Count();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x124)]
        public virtual extern bool GetAttributeState([In] ztvFileAttr Attr);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x125)]
        public virtual extern bool GetAttributeExState([In] ztvFileAttr Attr);
        /// <summary>
        /// GetCompressMethodState takes a ztvCompressMethod enum value and returns a VARIANT_BOOL
        /// that becomes a bool.
        /// </summary>
        [DispId(0x126), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool GetCompressMethodState([In] ztvCompressMethod CM);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x127)][return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetZtvStr([In] int Code);
        [DispId(0x128), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern short CalcRatio([MarshalAs(UnmanagedType.BStr), In] string Pkd, [MarshalAs(UnmanagedType.BStr), In] string UnPkd);
    }

    [ComImport, Guid("9E3F71AF-B740-4341-A5D3-7EBE166E1B0B"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public partial interface IArc2ArcX
    {
        /// <summary>
        /// IArc2ArcX is dual (FDual and FDispatchable), so callers can reach it through its vtable
        /// or through IDispatch by DispId. On a ComImport interface, vtable slots follow
        /// declaration order after the IDispatch methods, so members must not be reordered,
        /// inserted or removed.
        /// </summary>
        [DispId(-552), MethodImpl(MethodImplOptions.InternalCall)]
        void AboutBox();
        [DispId(0xc9), MethodImpl(MethodImplOptions.InternalCall)]
        void Activate();
        /// <summary>
        /// The DispIds of IArc2ArcX match those on Arc2ArcXClass one for one: -552, 0xc9, 0xd5,
        /// 0x115 and 280.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0xd5)][return: MarshalAs(UnmanagedType.BStr)]
        string ArcTypeName();
        /// <summary>
        /// Count returns a 32-bit int with DispId 0x115, which is 277.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x115)]
        int Count();
        [DispId(280), MethodImpl(MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.BStr)]
        string GetZtvStr([In] int Code);
    }
}
