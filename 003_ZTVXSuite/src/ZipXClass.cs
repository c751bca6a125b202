/*
 * Wraps a COM control for managed callers: the class has no managed bodies, and the runtime routes
 * each extern member marked InternalCall to the COM object created from the class Guid, calling it
 * by the DispId that member carries. ComSourceInterfaces names IZipXEvents as the event source,
 * and its trailing pair of nul characters ends that list. ClassInterface None means COM sees no
 * generated class interface, only IZipX, ZipX and the events. Strings cross as BSTRs, enums as
 * their integer values, and memory buffers as an int address plus a length.
 */
#pragma warning disable 1591

namespace ZTVXSuite
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System;

    [TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FLicensed | TypeLibTypeFlags.FControl)]
    [Guid("6A52FD1E-5D2E-4A91-AADA-7F40D2DCAC06")]
    [ComSourceInterfaces("ZTVXSuite.IZipXEvents\0\0")]
    [ClassInterface(ClassInterfaceType.None)]
    [ComImport]
    public partial class ZipXClass : IZipX, ZipX, IZipXEvents_Event
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(221)]
        public extern virtual int Compress();

        /// <summary>
        /// ArcType crosses as its integer value, so atZip is passed as 30.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(222)]
        public extern virtual bool IsPasswordSupported([In] ztvArcType ArcType);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(230)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public extern virtual string ArcTypeName();

        /// <summary>
        /// PadChar is a short, so a pad character goes as its 16-bit code; for example, (short)' '
        /// is 32.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(231)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public extern virtual string FileAttrToString([In] ztvFileAttr Attr, [In] short PadChar);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(234)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public extern virtual string GetFileType([In] [MarshalAs(UnmanagedType.BStr)] string FileName);

        /// <summary>
        /// Sets one boolean per ztvFileAttr value, which GetAttributeState reads back;
        /// SetAttributeExState and GetAttributeExState form a second pair of the same shape.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(251)]
        public extern virtual void SetAttributeState([In] ztvFileAttr Attr, [In] bool Value);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(252)]
        public extern virtual void SetAttributeExState([In] ztvFileAttr Attr, [In] bool Value);

        /// <summary>
        /// -552 is the standard dispatch id that COM reserves for showing a control's About box.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(-552)]
        public virtual extern void AboutBox();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(291)]
        public extern virtual int Count();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(292)]
        public extern virtual bool GetAttributeState([In] ztvFileAttr Attr);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(293)]
        public extern virtual bool GetAttributeExState([In] ztvFileAttr Attr);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(294)]
        public extern virtual bool GetCompressMethodState([In] ztvCompressMethod CM);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(295)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public extern virtual string GetZtvStr([In] int Code);

        /// <summary>
        /// Both sizes arrive as strings rather than numbers, and the ratio comes back as a short.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(296)]
        public extern virtual short CalcRatio([In] [MarshalAs(UnmanagedType.BStr)] string Pkd, [In] [MarshalAs(UnmanagedType.BStr)] string UnPkd);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(201)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public extern virtual string GetArchiveComment();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(202)]
        public extern virtual void SetArchiveComment([In] [MarshalAs(UnmanagedType.BStr)] string Cmnt);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(219)]
        public extern virtual void SetFileComment([In] [MarshalAs(UnmanagedType.BStr)] string FName, [In] [MarshalAs(UnmanagedType.BStr)] string Cmnt);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(220)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public extern virtual string GetFileComment([In] [MarshalAs(UnmanagedType.BStr)] string FName);

        /// <summary>
        /// Nothing on the managed side checks Index, so any range rule belongs to the COM object;
        /// the same holds for GetFileCommentByIndex and GetFileNameByIndex.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(244)]
        public extern virtual void SetFileCommentByIndex([In] int Index, [In] [MarshalAs(UnmanagedType.BStr)] string Cmnt);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(245)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public extern virtual string GetFileCommentByIndex([In] int Index);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(281)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public extern virtual string GetFileNameByIndex([In] int Index);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(282)]
        public extern virtual int GetCompressedFileCount();

        /// <summary>
        /// PtrBuf is a raw address held in an int, so the buffer must stay at a fixed address,
        /// pinned or unmanaged, for the whole call. CRC and CompSize come back through out
        /// parameters alongside the bool result.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(218)]
        public extern virtual bool CompressBufToClipboard([In] int PtrBuf, [In] int BufLen, [In] ztvDeflateType Level, out int CRC, out int CompSize);

        /// <summary>
        /// The CRC comes back as a signed int, so a checksum with its top bit set reads as
        /// negative: 0xFFFFFFFF arrives as -1. CalcBufCRC32 returns its result the same way.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(235)]
        public extern virtual int CalcFileCRC32([In] [MarshalAs(UnmanagedType.BStr)] string FileName);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(236)]
        public extern virtual int CalcBufCRC32([In] int PtrBuf, [In] int BufLen);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(238)]
        public extern virtual bool CompressFileToClipboard([In] [MarshalAs(UnmanagedType.BStr)] string InFile, [In] ztvDeflateType Level, out int CRC, out int CompSize);

        /// <summary>
        /// PtrBuf and BufLen are ref parameters, so the call can replace the caller's address and
        /// length. Keep the originals if the input buffer is still needed; FreeBuf takes the same
        /// address-and-length pair form.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(239)]
        public extern virtual void CompressBufToBuf([In] [Out] ref int PtrBuf, [In] [Out] ref int BufLen, [In] ztvDeflateType Level, out int CRC);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(241)]
        public extern virtual void FreeBuf([In] int PtrBuf, [In] int BufLen);

        /// <summary>
        /// Returns a plain int, and GetEncryptionMethodStr gives a BSTR; nothing here maps either
        /// one to ztvEncryptionMethod.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(224)]
        public extern virtual int GetEncryptionMethod();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(232)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public extern virtual string GetEncryptionMethodStr();
    }
}
