/*
 * Declares the managed side of a COM dual interface, fixed by its Guid, through which .NET code
 * triggers Compress and then reads volume counts, archive and volume sizes, comments and
 * encryption details, or queries and sets attribute and compression-method flags. Calls reach the
 * object either through its vtable or through IDispatch by each member's DispId.
 */
using System;
using System.Runtime.InteropServices;

namespace ZTVXSuite
{

    [ComImport, Guid("E74030F3-F5D0-49CD-B76A-C5EAA6937A77"),
     TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    public partial interface IZipSplitterX
    {
        /// <summary>
        /// Because the interface is dual, declaration order fixes each method's vtable slot;
        /// reordering or inserting members would misroute early-bound calls even though the DispIds
        /// still match.
        /// </summary>
        [DispId(202)]
        int Compress();
        [DispId(246)]
        int GetNumberOfVolumes();
        [DispId(224)][return: MarshalAs(UnmanagedType.BStr)]
        string GetNumberOfVolumesStr();
        [DispId(203)][return: MarshalAs(UnmanagedType.BStr)]
        string GetSizeOfArchiveStr();
        [DispId(204)][return: MarshalAs(UnmanagedType.BStr)]
        string GetVolumeSizeInBytesStr();
        [DispId(226)]
        bool IsPasswordSupported(ztvArcType ArcType);
        [DispId(236)][return: MarshalAs(UnmanagedType.BStr)]
        string ArcTypeName();
        [DispId(237)][return: MarshalAs(UnmanagedType.BStr)]
        string FileAttrToString(int Attr, short PadChar);
        [DispId(240)][return: MarshalAs(UnmanagedType.BStr)]
        string GetFileType(string FileName);
        [DispId(256)]
        void SetAttributeState(ztvFileAttr Attr, bool Value);
        [DispId(257)]
        void SetAttributeExState(ztvFileAttr Attr, bool Value);
        /// <summary>
        /// -552 is the standard ActiveX dispatch id for an About box, so containers can invoke it
        /// without knowing this interface.
        /// </summary>
        [DispId(-552)]
        void AboutBox();
        [DispId(210)]
        int Count();
        [DispId(225)]
        bool GetAttributeState(ztvFileAttr Attr);
        [DispId(229)]
        bool GetAttributeExState(ztvFileAttr Attr);
        [DispId(238)]
        bool GetCompressMethodState(ztvCompressMethod CM);
        [DispId(239)][return: MarshalAs(UnmanagedType.BStr)]
        string GetZtvStr(int Code);
        [DispId(241)]
        short CalcRatio(string Pkd, string UnPkd);
        [DispId(242)][return: MarshalAs(UnmanagedType.BStr)]
        string GetArchiveComment();
        [DispId(247)]
        int GetEncryptionMethod();
        [DispId(248)][return: MarshalAs(UnmanagedType.BStr)]
        string GetEncryptionMethodStr();
    }
}
