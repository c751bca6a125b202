/*
 * Gives managed code a COM import wrapper for a licensed ActiveX control. Each extern method is
 * dispatched to the control by the id on its attribute.
 */
using System;
using System.Runtime.InteropServices;

namespace ZTVXSuite
{
	[Guid("CE786C90-E0F1-46A5-9258-4D4495D55F6F")]
	[ClassInterface(ClassInterfaceType.None)]
	[ComSourceInterfaces(typeof(ZTVXSuite.IUUEncodeXEvents))]
	[ComImport()]
	[TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FLicensed | TypeLibTypeFlags.FControl)]
	public partial class UUEncodeXClass : IUUEncodeX, UUEncodeX, IUUEncodeXEvents_Event
	{
		[DispId(212)]
		public virtual extern int Compress();
		[DispId(213)]
		public virtual extern bool IsPasswordSupported([In] ztvArcType ArcType);
		/// <summary>
		/// The BStr attribute makes the returned COM BSTR arrive as a managed string.
		/// </summary>
		[return: MarshalAs(UnmanagedType.BStr)]
		[DispId(229)]
		public virtual extern string ArcTypeName();
		[DispId(-552)]
		public virtual extern void AboutBox();
		[DispId(297)]
		public virtual extern bool GetCompressMethodState([In] ztvCompressMethod CM);
		[return: MarshalAs(UnmanagedType.BStr)]
		[DispId(299)]
		public virtual extern string GetZtvStr([In] int Code);
	}
}
