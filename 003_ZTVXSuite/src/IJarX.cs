/*
 * Declares a COM-imported dual interface for an archive component: compressing, naming the archive
 * type, reading and setting attribute and compression-method flags, and getting or setting archive
 * and per-file comments by name or index. No InterfaceType is given, so the runtime treats it as
 * dual and early-bound calls go through the vtable. Method order must therefore follow the
 * component's type library, while the DispIds serve late-bound callers. Without PreserveSig, a
 * failing HRESULT from any member surfaces as a COMException instead of a return value.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace ZTVXSuite
{
	[TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
	[ComImport]
	[Guid("F64D987D-2010-493C-87CA-C69154B69B53")]
	public partial interface IJarX
	{
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(221)]
		int Compress();

		/// <summary>
		/// The bool result is marshaled as a VARIANT_BOOL, the default for COM interop.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(222)]
		bool IsPasswordSupported([In] ztvArcType ArcType);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(230)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string ArcTypeName();

		/// <summary>
		/// PadChar is a 16-bit value, so a char argument needs a cast; for example, (short)' '
		/// gives 32.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(231)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string FileAttrToString([In] int Attr, [In] short PadChar);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(234)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string GetFileType([In][MarshalAs(UnmanagedType.BStr)] string FileName);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(251)]
		void SetAttributeState([In] ztvFileAttr Attr, [In] bool Value);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(252)]
		void SetAttributeExState([In] ztvFileAttr Attr, [In] bool Value);

		/// <summary>
		/// -552 is the standard OLE dispatch id for an about box.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(-552)]
		void AboutBox();

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(291)]
		int Count();

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(292)]
		bool GetAttributeState([In] ztvFileAttr Attr);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(293)]
		bool GetAttributeExState([In] ztvFileAttr Attr);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(294)]
		bool GetCompressMethodState([In] ztvCompressMethod CM);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(295)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string GetZtvStr([In] int Code);

		/// <summary>
		/// Both amounts are passed as BSTR text, not as numbers, so callers format them before the
		/// call; the result comes back as a short.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(296)]
		short CalcRatio([In] [MarshalAs(UnmanagedType.BStr)] string Pkd, [In] [MarshalAs(UnmanagedType.BStr)] string UnPkd);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(202)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string GetArchiveComment();

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(203)]
		void SetArchiveComment([In][MarshalAs(UnmanagedType.BStr)] string Cmnt);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(219)]
		void SetFileComment([In][MarshalAs(UnmanagedType.BStr)] string FName, [In][MarshalAs(UnmanagedType.BStr)] string Cmnt);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(220)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string GetFileComment([In][MarshalAs(UnmanagedType.BStr)] string FName);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(244)]
		void SetFileCommentByIndex([In] int Index, [In][MarshalAs(UnmanagedType.BStr)] string Cmnt);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(245)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string GetFileCommentByIndex([In] int Index);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(281)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string GetFileNameByIndex([In] int Index);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(282)]
		int GetCompressedFileCount();

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(218)]
		int GetEncryptionMethod();

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(224)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string GetEncryptionMethodStr();
	}
}
