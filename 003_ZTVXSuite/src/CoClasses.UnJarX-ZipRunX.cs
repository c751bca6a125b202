/*
 * Binds managed code to a family of licensed COM archive controls. Each class is a ComImport
 * coclass keyed by its GUID, so new asks COM to create the registered native object, and each
 * method is an extern InternalCall whose body the runtime supplies by dispatching to that object.
 * Strings cross as BSTRs, object results as VARIANTs and native addresses as 32-bit ints. The
 * classes declare no fields, so any state shared between calls lives in the native object, and
 * failing HRESULTs surface as COMException. Events reach handlers through each class's _Event
 * interface.
 */
namespace ZTVXSuite
{
    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.Guid("55DF37B9-00AB-4EB1-9841-2214942165A9")]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate | System.Runtime.InteropServices.TypeLibTypeFlags.FLicensed | System.Runtime.InteropServices.TypeLibTypeFlags.FControl)]
    [System.Runtime.InteropServices.ComSourceInterfaces("ZTVXSuite.IUnJarXEvents\0\0")]
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public partial class UnJarXClass : ZTVXSuite.IUnJarX, ZTVXSuite.UnJarX, ZTVXSuite.IUnJarXEvents_Event
    {
        /// <summary>
        /// The native side returns a BSTR, which the interop marshaler copies into a managed string
        /// and then frees. DispId 219 must agree with the id the UnJarX interface gives
        /// ArcTypeName. The same member is 218 in UnLhaXClass and 204 in UnSFXXClass, so ids belong
        /// to the class they appear in and cannot be copied between classes.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.InteropServices.DispId(219)]
        public virtual extern string ArcTypeName();
        /// <summary>
        /// -552 is the standard OLE dispatch id for a control's about box, so containers that look
        /// for that id find this member. It is the only id that is identical in every class here.
        /// It takes nothing and returns nothing, so nothing is marshaled either way.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(-552)]
        public virtual extern void AboutBox();
        /// <summary>
        /// Code goes across by value as a 32-bit integer and the text comes back as a BSTR. Which
        /// codes are accepted, and what an unknown one yields, is decided natively and not checked
        /// on this side.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.InteropServices.DispId(284)]
        public virtual extern string GetZtvStr([System.Runtime.InteropServices.In] int Code);
        /// <summary>
        /// It takes no argument, so the number it returns can only come from state the native
        /// object already holds when the call is made.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(281)]
        public virtual extern int Count();
        /// <summary>
        /// No argument chooses what is extracted, so the selection must already be set on the
        /// native object. A null BSTR marshals to a null string, so callers should be ready for
        /// null as well as empty.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(286)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string ExtractToString();
        /// <summary>
        /// UnmanagedType.Struct on an object return means a VARIANT comes back and is unpacked into
        /// the managed type it holds. For example, a SAFEARRAY of bytes arrives as byte[] and a
        /// BSTR as string, so check the runtime type before casting.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(287)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        public virtual extern object ExtractToMem();
        /// <summary>
        /// The int result is passed through unchanged, and its meaning is set natively. This member
        /// is 212 here and in UnZipXClass, 210 in UnLhaXClass, UnTarXClass and UnZooXClass, and 211
        /// in UnRarXClass.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(212)]
        public virtual extern int Extract();
        /// <summary>
        /// FName travels as a BSTR and Ptr as a plain int. The marshaler neither checks nor pins
        /// what Ptr addresses, so the caller owns that memory and must keep it valid for the whole
        /// call. An int can only carry addresses that fit in 32 bits.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(271)]
        public virtual extern void ExtractToPointer([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FName, [System.Runtime.InteropServices.In] int Ptr);
        /// <summary>
        /// FileName goes in as a BSTR, and a null string reaches native code as a null BSTR. The
        /// answer comes back as a BSTR converted to a managed string.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.InteropServices.DispId(223)]
        public virtual extern string GetFileType([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName);
    }

    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.Guid("9BA63544-5404-4B91-ACED-476125BD1D3A")]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate | System.Runtime.InteropServices.TypeLibTypeFlags.FLicensed | System.Runtime.InteropServices.TypeLibTypeFlags.FControl)]
    [System.Runtime.InteropServices.ComSourceInterfaces("ZTVXSuite.IUnLhaXEvents\0\0")]
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public partial class UnLhaXClass : ZTVXSuite.IUnLhaX, ZTVXSuite.UnLhaX, ZTVXSuite.IUnLhaXEvents_Event
    {
        /// <summary>
        /// This member is 218 here against 219 in UnJarXClass. Each coclass answers through its own
        /// interface, so its ids follow that interface's numbering rather than a shared table.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.InteropServices.DispId(218)]
        public virtual extern string ArcTypeName();
        /// <summary>
        /// Apart from the return, it is declared like every other member here, so a failing HRESULT
        /// from the native about box becomes a COMException at the call site.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(-552)]
        public virtual extern void AboutBox();
        /// <summary>
        /// This member is 284, as in UnJarXClass, UnTarXClass, UnZipXClass and UnZooXClass.
        /// UnRarXClass and ZipCheckXClass use 285, UnSFXXClass 276, ZipRunXClass 288 and
        /// ZipKeyXClass 289.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.InteropServices.DispId(284)]
        public virtual extern string GetZtvStr([System.Runtime.InteropServices.In] int Code);
        /// <summary>
        /// This member is 281 here. UnRarXClass puts Count at 282 and UnZipXClass keeps 281, so the
        /// id must be checked per class when members are added or moved.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(281)]
        public virtual extern int Count();
        /// <summary>
        /// This member is 286, matching UnJarXClass. In UnRarXClass the same member is 287, the id
        /// this class gives ExtractToMem.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(286)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string ExtractToString();
        /// <summary>
        /// The id 287 here is the one ExtractToString holds in UnRarXClass. Id collisions across
        /// classes are harmless, but only within the class they are declared in.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(287)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        public virtual extern object ExtractToMem();
        /// <summary>
        /// This member is 210, the id UnTarXClass and UnZooXClass also use.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(210)]
        public virtual extern int Extract();
        /// <summary>
        /// Ptr carries an address as a 32-bit int. This member is 271 here, while UnRarXClass uses
        /// 272.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(271)]
        public virtual extern void ExtractToPointer([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FName, [System.Runtime.InteropServices.In] int Ptr);
        /// <summary>
        /// This member is 222 here. UnZipXClass uses 222 for FreeBuf and 223 for GetFileType, which
        /// shows that the same number names different members in different classes.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.InteropServices.DispId(222)]
        public virtual extern string GetFileType([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName);
    }

    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.Guid("9F0B6DAB-9D31-4D80-85ED-72BCC0421483")]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate | System.Runtime.InteropServices.TypeLibTypeFlags.FLicensed | System.Runtime.InteropServices.TypeLibTypeFlags.FControl)]
    [System.Runtime.InteropServices.ComSourceInterfaces("ZTVXSuite.IUnRarXEvents\0\0")]
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public partial class UnRarXClass : ZTVXSuite.IUnRarX, ZTVXSuite.UnRarX, ZTVXSuite.IUnRarXEvents_Event
    {
        /// <summary>
        /// ArcTypeName keeps 219 as in UnJarXClass, but most other members of this class sit one id
        /// higher than there. For example, GetZtvStr is 285 against 284, Count 282 against 281, and
        /// ExtractToPointer 272 against 271.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.InteropServices.DispId(219)]
        public virtual extern string ArcTypeName();
        /// <summary>
        /// This uses the same -552 about-box id as every sibling class.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(-552)]
        public virtual extern void AboutBox();
        /// <summary>
        /// This member is 285, one above the 284 used by UnJarXClass, UnLhaXClass, UnTarXClass,
        /// UnZipXClass and UnZooXClass.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.InteropServices.DispId(285)]
        public virtual extern string GetZtvStr([System.Runtime.InteropServices.In] int Code);
        /// <summary>
        /// This member is 282 here, one above the siblings' 281.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(282)]
        public virtual extern int Count();
        /// <summary>
        /// This member is 287 here, where UnJarXClass uses 286. An empty or null result is passed
        /// through as an empty or null string.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(287)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string ExtractToString();
        /// <summary>
        /// This member is 288 here. The VARIANT result is unpacked by the marshaler as in the other
        /// classes, so the managed type depends on what the native side puts in it.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(288)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        public virtual extern object ExtractToMem();
        /// <summary>
        /// This member is 211, between UnLhaXClass's 210 and UnJarXClass's 212.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(211)]
        public virtual extern int Extract();
        /// <summary>
        /// This member is 272 here. FName and Ptr are marshaled as in the sibling classes, and the
        /// caller still owns the memory behind Ptr.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(272)]
        public virtual extern void ExtractToPointer([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FName, [System.Runtime.InteropServices.In] int Ptr);
        /// <summary>
        /// This member is 223, the same id as in UnJarXClass and UnZipXClass.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.InteropServices.DispId(223)]
        public virtual extern string GetFileType([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName);
    }

    /// <summary>
    /// The class exposes only the shared ArcTypeName, AboutBox and GetZtvStr plus Activate, at
    /// lower ids than the extracting classes. The ComSourceInterfaces string names one event
    /// interface followed by the double null that ends the attribute's null-separated list.
    /// FCanCreate, FLicensed and FControl mark a creatable, licensed control, so creation goes
    /// through the native licensing factory. ClassInterfaceType.None means no extra class interface
    /// is generated.
    /// </summary>
    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.Guid("7D624DEB-E2B4-4882-8E30-DD31BB2146F6")]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate | System.Runtime.InteropServices.TypeLibTypeFlags.FLicensed | System.Runtime.InteropServices.TypeLibTypeFlags.FControl)]
    [System.Runtime.InteropServices.ComSourceInterfaces("ZTVXSuite.IUnSFXXEvents\0\0")]
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class UnSFXXClass : ZTVXSuite.IUnSFXX, ZTVXSuite.UnSFXX, ZTVXSuite.IUnSFXXEvents_Event
    {
        /// <summary>
        /// This member is 204 here, the lowest ArcTypeName id in this group.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.InteropServices.DispId(204)]
        public virtual extern string ArcTypeName();
        /// <summary>
        /// This is the standard about-box id, as in every class here.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(-552)]
        public virtual extern void AboutBox();
        /// <summary>
        /// This member is 276 here, well below the 284 to 289 range the other classes use.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.InteropServices.DispId(276)]
        public virtual extern string GetZtvStr([System.Runtime.InteropServices.In] int Code);
        /// <summary>
        /// Activate takes no arguments and returns nothing, so anything it works on must already be
        /// set on the native object. Failure can only be reported as a COMException. It shares
        /// DispId 201 with Activate in ZipCheckXClass and ZipKeyXClass and with Execute in
        /// ZipRunXClass.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(201)]
        public virtual extern void Activate();
    }

    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.Guid("0C5F5C64-5F15-437C-96D3-97EDC7B35225")]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate | System.Runtime.InteropServices.TypeLibTypeFlags.FLicensed | System.Runtime.InteropServices.TypeLibTypeFlags.FControl)]
    [System.Runtime.InteropServices.ComSourceInterfaces("ZTVXSuite.IUnTarXEvents\0\0")]
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public partial class UnTarXClass : ZTVXSuite.IUnTarX, ZTVXSuite.UnTarX, ZTVXSuite.IUnTarXEvents_Event
    {
        /// <summary>
        /// Every id in this class matches UnLhaXClass and UnZooXClass member for member, so the
        /// three can be checked against each other when ids are edited.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.InteropServices.DispId(218)]
        public virtual extern string ArcTypeName();
        /// <summary>
        /// This is the standard about-box id.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(-552)]
        public virtual extern void AboutBox();
        /// <summary>
        /// This member is 284, as in the other extracting classes except UnRarXClass.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.InteropServices.DispId(284)]
        public virtual extern string GetZtvStr([System.Runtime.InteropServices.In] int Code);
        /// <summary>
        /// It takes no argument, so the figure comes from native state.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(281)]
        public virtual extern int Count();
        /// <summary>
        /// The BSTR result becomes a managed string and may be null.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(286)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string ExtractToString();
        /// <summary>
        /// The VARIANT result is unpacked into the managed type it holds.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(287)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        public virtual extern object ExtractToMem();
        /// <summary>
        /// This member is 210, the same as UnLhaXClass.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(210)]
        public virtual extern int Extract();
        /// <summary>
        /// Ptr is an int-sized address whose memory the caller keeps valid.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(271)]
        public virtual extern void ExtractToPointer([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FName, [System.Runtime.InteropServices.In] int Ptr);
        /// <summary>
        /// This member is 222, the same as UnLhaXClass and UnZooXClass.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.InteropServices.DispId(222)]
        public virtual extern string GetFileType([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName);
    }

    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.Guid("3D4E1E98-F609-43FB-B11E-B96C4C8DAD73")]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate | System.Runtime.InteropServices.TypeLibTypeFlags.FLicensed | System.Runtime.InteropServices.TypeLibTypeFlags.FControl)]
    [System.Runtime.InteropServices.ComSourceInterfaces("ZTVXSuite.IUnZipXEvents\0\0")]
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public partial class UnZipXClass : ZTVXSuite.IUnZipX, ZTVXSuite.UnZipX, ZTVXSuite.IUnZipXEvents_Event
    {
        /// <summary>
        /// The first nine members repeat UnJarXClass's ids exactly. The clipboard and buffer
        /// members below fill ids 214, 215, 220 and 222, which the shared members leave free in
        /// this class.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.InteropServices.DispId(219)]
        public virtual extern string ArcTypeName();
        /// <summary>
        /// This is the standard about-box id.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(-552)]
        public virtual extern void AboutBox();
        /// <summary>
        /// This member is 284, unchanged from UnJarXClass.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.InteropServices.DispId(284)]
        public virtual extern string GetZtvStr([System.Runtime.InteropServices.In] int Code);
        /// <summary>
        /// This member is 281, unchanged from UnJarXClass.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(281)]
        public virtual extern int Count();
        /// <summary>
        /// This member is 286, and the result may come back null.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(286)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string ExtractToString();
        /// <summary>
        /// This member is 287, and the result is a VARIANT unpacked by the marshaler.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(287)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        public virtual extern object ExtractToMem();
        /// <summary>
        /// This member is 212, matching UnJarXClass.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(212)]
        public virtual extern int Extract();
        /// <summary>
        /// This member is 271. The caller owns the memory behind Ptr.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(271)]
        public virtual extern void ExtractToPointer([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FName, [System.Runtime.InteropServices.In] int Ptr);
        /// <summary>
        /// This member is 223, which keeps 222 free for FreeBuf in this class.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.InteropServices.DispId(223)]
        public virtual extern string GetFileType([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName);
        /// <summary>
        /// Without MarshalAs, a bool in COM interop is marshaled as a VARIANT_BOOL. The three out
        /// ints return an address, a length and a CRC as 32-bit integers. To read the bytes, wrap
        /// PtrBuf in new IntPtr(PtrBuf) and copy BufLen bytes, for example with Marshal.Copy. That
        /// memory is native and not tracked by the garbage collector.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(214)]
        public virtual extern bool DecompressClipboardToBuf(out int PtrBuf, out int BufLen, out int CRC);
        /// <summary>
        /// OutFile goes in as a BSTR, and a null string arrives as a null BSTR. CRC is written back
        /// through an out int, and the bool result is a VARIANT_BOOL.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(215)]
        public virtual extern bool DecompressClipboardToFile([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string OutFile, out int CRC);
        /// <summary>
        /// [In, Out] ref sends the caller's PtrBuf and BufLen into native code and overwrites both
        /// variables with whatever comes back. Keep a separate copy of the original address and
        /// length if they are still needed after the call. CRC is out-only.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(220)]
        public virtual extern void DecompressBufToBuf([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int PtrBuf, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int BufLen, out int CRC);
        /// <summary>
        /// It takes the same pointer and length pair, both as ints, that DecompressClipboardToBuf
        /// and DecompressBufToBuf return. Its DispId 222 is the id GetFileType holds in
        /// UnLhaXClass, UnTarXClass and UnZooXClass.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(222)]
        public virtual extern void FreeBuf([System.Runtime.InteropServices.In] int PtrBuf, [System.Runtime.InteropServices.In] int BufLen);
    }

    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.Guid("DF3F4780-C2AE-4B69-BEF3-523862E661F4")]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate | System.Runtime.InteropServices.TypeLibTypeFlags.FLicensed | System.Runtime.InteropServices.TypeLibTypeFlags.FControl)]
    [System.Runtime.InteropServices.ComSourceInterfaces("ZTVXSuite.IUnZooXEvents\0\0")]
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public partial class UnZooXClass : ZTVXSuite.IUnZooX, ZTVXSuite.UnZooX, ZTVXSuite.IUnZooXEvents_Event
    {
        /// <summary>
        /// The ids in this class repeat UnLhaXClass and UnTarXClass one for one.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.InteropServices.DispId(218)]
        public virtual extern string ArcTypeName();
        /// <summary>
        /// This is the standard about-box id.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(-552)]
        public virtual extern void AboutBox();
        /// <summary>
        /// This member is 284 here.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.InteropServices.DispId(284)]
        public virtual extern string GetZtvStr([System.Runtime.InteropServices.In] int Code);
        /// <summary>
        /// This member is 281 here.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(281)]
        public virtual extern int Count();
        /// <summary>
        /// This member is 286 here.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(286)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string ExtractToString();
        /// <summary>
        /// This member is 287 here.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(287)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
        public virtual extern object ExtractToMem();
        /// <summary>
        /// This member is 210 here.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(210)]
        public virtual extern int Extract();
        /// <summary>
        /// This member is 271 here.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(271)]
        public virtual extern void ExtractToPointer([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FName, [System.Runtime.InteropServices.In] int Ptr);
        /// <summary>
        /// This member is 222 here.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.InteropServices.DispId(222)]
        public virtual extern string GetFileType([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName);
    }

    /// <summary>
    /// The member set is the same as UnSFXXClass: ArcTypeName, AboutBox, GetZtvStr and Activate.
    /// Activate keeps id 201, while ArcTypeName is 218 and GetZtvStr 285 instead of 204 and 276.
    /// Events flow through IZipCheckXEvents_Event, named in the double-null-ended
    /// ComSourceInterfaces list.
    /// </summary>
    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.Guid("3D450263-06CF-4378-BD28-A9C19ECB6277")]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate | System.Runtime.InteropServices.TypeLibTypeFlags.FLicensed | System.Runtime.InteropServices.TypeLibTypeFlags.FControl)]
    [System.Runtime.InteropServices.ComSourceInterfaces("ZTVXSuite.IZipCheckXEvents\0\0")]
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class ZipCheckXClass : ZTVXSuite.IZipCheckX, ZTVXSuite.ZipCheckX, ZTVXSuite.IZipCheckXEvents_Event
    {
        /// <summary>
        /// This member is 218 here.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.InteropServices.DispId(218)]
        public virtual extern string ArcTypeName();
        /// <summary>
        /// This is the standard about-box id.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(-552)]
        public virtual extern void AboutBox();
        /// <summary>
        /// This member is 285, the id UnRarXClass also uses.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.InteropServices.DispId(285)]
        public virtual extern string GetZtvStr([System.Runtime.InteropServices.In] int Code);
        /// <summary>
        /// This member is 201, matching UnSFXXClass. Activate takes no input, so it relies on
        /// native state.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(201)]
        public virtual extern void Activate();
    }

    /// <summary>
    /// The class adds GetFileType to the member set of ZipCheckXClass and UnSFXXClass. Its ids are
    /// the highest in this group: ArcTypeName 224, GetZtvStr 289, GetFileType 228.
    /// </summary>
    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.Guid("A4634A37-FA09-4F60-B586-8BE2D44FF65E")]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate | System.Runtime.InteropServices.TypeLibTypeFlags.FLicensed | System.Runtime.InteropServices.TypeLibTypeFlags.FControl)]
    [System.Runtime.InteropServices.ComSourceInterfaces("ZTVXSuite.IZipKeyXEvents\0\0")]
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class ZipKeyXClass : ZTVXSuite.IZipKeyX, ZTVXSuite.ZipKeyX, ZTVXSuite.IZipKeyXEvents_Event
    {
        /// <summary>
        /// This member is 224 here.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.InteropServices.DispId(224)]
        public virtual extern string ArcTypeName();
        /// <summary>
        /// This is the standard about-box id.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(-552)]
        public virtual extern void AboutBox();
        /// <summary>
        /// This member is 289 here.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.InteropServices.DispId(289)]
        public virtual extern string GetZtvStr([System.Runtime.InteropServices.In] int Code);
        /// <summary>
        /// This member is 201 here, shared with the other Activate members.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(201)]
        public virtual extern void Activate();
        /// <summary>
        /// This member is 228 here, where the extracting classes use 222 or 223. FileName and the
        /// result both cross as BSTRs.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.InteropServices.DispId(228)]
        public virtual extern string GetFileType([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName);
    }

    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.Guid("53731A74-AB84-488F-A243-51EFE741D737")]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate | System.Runtime.InteropServices.TypeLibTypeFlags.FLicensed | System.Runtime.InteropServices.TypeLibTypeFlags.FControl)]
    [System.Runtime.InteropServices.ComSourceInterfaces("ZTVXSuite.IZipRunXEvents\0\0")]
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public partial class ZipRunXClass : ZTVXSuite.IZipRunX, ZTVXSuite.ZipRunX, ZTVXSuite.IZipRunXEvents_Event
    {
        /// <summary>
        /// This member is 220 here. Apart from the shared members, the class exposes only Execute.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.InteropServices.DispId(220)]
        public virtual extern string ArcTypeName();
        /// <summary>
        /// This is the standard about-box id.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(-552)]
        public virtual extern void AboutBox();
        /// <summary>
        /// This member is 288 here.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.InteropServices.DispId(288)]
        public virtual extern string GetZtvStr([System.Runtime.InteropServices.In] int Code);
        /// <summary>
        /// FileToRun crosses as a BSTR, and a null string arrives as a null BSTR. The bool result
        /// is marshaled as a VARIANT_BOOL. Execute sits at DispId 201, the slot other classes give
        /// Activate.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(201)]
        public virtual extern bool Execute([System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileToRun);
    }
}
