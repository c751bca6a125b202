/*
 * Declares a managed COM import wrapper for a licensed ActiveX control. Each extern method reaches
 * the control through its dispatch id, and the control's events are exposed through the listed
 * source interface.
 */
using System;
using System.Runtime.InteropServices;

namespace ZTVXSuite
{
	[Guid("A7BCA3F4-CD62-4765-ABA2-B11F480AF742")]
	[ClassInterface(ClassInterfaceType.None)]
	[ComSourceInterfaces(typeof(ZTVXSuite.IUnGZipXEvents))]
	[ComImport()]
	[TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FLicensed | TypeLibTypeFlags.FControl)]
	public partial class UnGZipXClass : IUnGZipX, UnGZipX, IUnGZipXEvents_Event
	{
		[DispId(212)]
		public virtual extern int Extract();
		[return: MarshalAs(UnmanagedType.BStr)]
		[DispId(221)]
		public virtual extern string ArcTypeName();
		[return: MarshalAs(UnmanagedType.BStr)]
		[DispId(225)]
		public virtual extern string GetFileType([In, MarshalAs(UnmanagedType.BStr)] string FileName);
		[DispId(-552)]
		public virtual extern void AboutBox();
		/// <summary>
		/// Count uses id 282 here, where several sibling wrappers use 281. Each id must come from
		/// this control's type library.
		/// </summary>
		[DispId(282)]
		public virtual extern int Count();
		[return: MarshalAs(UnmanagedType.BStr)]
		[DispId(285)]
		public virtual extern string GetZtvStr([In] int Code);
		[return: MarshalAs(UnmanagedType.BStr)]
		[DispId(287)]
		public virtual extern string ExtractToString();
		/// <summary>
		/// The result is marshalled as a VARIANT and arrives as an object that the caller has to
		/// cast.
		/// </summary>
		[return: MarshalAs(UnmanagedType.Struct)]
		[DispId(288)]
		public virtual extern object ExtractToMem();
		[DispId(272)]
		public virtual extern void ExtractToPointer([In, MarshalAs(UnmanagedType.BStr)] string FName, [In] int Ptr);
	}
}
