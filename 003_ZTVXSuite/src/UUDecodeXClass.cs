/*
 * Wraps another licensed ActiveX control as a COM import class, so the runtime supplies every
 * extern body by calling the control through the dispatch id given on the member. The control's
 * events reach managed code through the declared source interface.
 */
using System;
using System.Runtime.InteropServices;

namespace ZTVXSuite
{
	/// <summary>
	/// ClassInterfaceType.None stops the runtime from generating a class interface, and the
	/// FLicensed flag means that creating the control needs a valid license.
	/// </summary>
	[Guid("C22DE3CF-1BB8-4DB7-92D5-FF0D637CE9E8")]
	[ClassInterface(ClassInterfaceType.None)]
	[ComSourceInterfaces(typeof(ZTVXSuite.IUUDecodeXEvents))]
	[ComImport()]
	[TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FLicensed | TypeLibTypeFlags.FControl)]
	public class UUDecodeXClass : IUUDecodeX, UUDecodeX, IUUDecodeXEvents_Event
	{
		[DispId(209)]
		public virtual extern int Extract();
		[return: MarshalAs(UnmanagedType.BStr)]
		[DispId(222)]
		public virtual extern string ArcTypeName();
		[return: MarshalAs(UnmanagedType.BStr)]
		[DispId(226)]
		public virtual extern string GetFileType([In, MarshalAs(UnmanagedType.BStr)] string FileName);
		[DispId(-552)]
		public virtual extern void AboutBox();
		[DispId(285)]
		public virtual extern int Count();
		[return: MarshalAs(UnmanagedType.BStr)]
		[DispId(288)]
		public virtual extern string GetZtvStr([In] int Code);
		[return: MarshalAs(UnmanagedType.BStr)]
		[DispId(290)]
		public virtual extern string ExtractToString();
		/// <summary>
		/// UnmanagedType.Struct marshals the result as a COM VARIANT, which arrives as whatever
		/// managed object that variant holds.
		/// </summary>
		[return: MarshalAs(UnmanagedType.Struct)]
		[DispId(291)]
		public virtual extern object ExtractToMem();
		[DispId(275)]
		public virtual extern void ExtractToPointer([In, MarshalAs(UnmanagedType.BStr)] string FName, [In] int Ptr);
	}
}
