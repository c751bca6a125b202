/*
 * Declares the .NET side of a set of COM archive components: delegate types for event callbacks,
 * and one wrapper class per component whose methods have no managed body. Constructing a wrapper
 * with new makes the runtime activate the COM object registered under that class's Guid. Each
 * extern method marked InternalCall is then routed by the runtime into that object, with strings
 * crossing as BSTRs and bools as VARIANT_BOOLs. Control also flows the other way: the component
 * raises events through the source interface named in ComSourceInterfaces, and the runtime calls
 * .NET delegates attached through the matching *_Event interface. The declarations shown keep no
 * managed state, so anything a caller sets, such as attribute switches or comments, lives inside
 * the COM object.
 */
namespace ZTVXSuite {
    using System.Runtime.InteropServices;
    
    /// <summary>
    /// ComVisible(false) keeps this delegate type out of any COM export of the assembly; it exists
    /// for .NET handlers only. The strings arrive as BSTRs converted to managed strings, and the
    /// two DateTime values are marshaled from COM dates. Replace is passed by reference in both
    /// directions, so whatever value a handler leaves in it is what the component reads back once
    /// the handler returns.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void IZipXEvents_OnReplaceFileEventHandler([In] [MarshalAs(UnmanagedType.BStr)] string FileName, [In] [MarshalAs(UnmanagedType.BStr)] string NewFileName, [In] System.DateTime OldDate, [In] System.DateTime NewDate, [In] [MarshalAs(UnmanagedType.BStr)] string FileSize, [In] [MarshalAs(UnmanagedType.BStr)] string NewFileSize, [In] int Attr, [In] int NewAttr, [In] [Out()] ref bool Replace);

    /// <summary>
    /// Cancel is [In, Out] by reference: the component supplies a starting value and receives the
    /// handler's final value after the call. Archive and TempFileName are inputs only, so
    /// reassigning those parameters inside a handler does not reach the component.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void IZipXEvents_OnTmpFileMoveBeginEventHandler([In] [MarshalAs(UnmanagedType.BStr)] string Archive, [In] [MarshalAs(UnmanagedType.BStr)] string TempFileName, [In] [Out()] ref bool Cancel);

    /// <summary>
    /// Takes no arguments and returns nothing, so a handler can only observe that the notification
    /// fired; nothing it does flows back to the component through this signature.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void IZipXEvents_OnTmpFileMoveEndEventHandler();


    /// <summary>
    /// Both values are 16-bit shorts passed in only, so a handler must not assume a range wider
    /// than -32768 to 32767. With no by-reference parameter, a handler has no way to answer through
    /// this signature.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void IZipXEvents_OnTmpFileProgressEventHandler([In] short ProgressByFile, [In] short ProgressByArchive);

    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.Guid("40BD7B89-D276-4A4D-809B-39884A373585")]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate | System.Runtime.InteropServices.TypeLibTypeFlags.FLicensed | System.Runtime.InteropServices.TypeLibTypeFlags.FControl)]
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.ComSourceInterfaces("ZTVXSuite.IJarXEvents\0\0")]
    public partial class JarXClass : IJarX, JarX, IJarXEvents_Event {
        /// <summary>
        /// Like the other members declared in this class body, Compress has no managed body:
        /// ComImport together with MethodImplOptions.InternalCall has the runtime route the call
        /// into the COM object created from the class's Guid. DispId(221) is the dispatch
        /// identifier the member carries for late-bound callers. The int result is passed through
        /// as the component returns it, with no check or translation here.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(221)]
        public virtual extern  int Compress();
        
        /// <summary>
        /// ztvArcType crosses as its underlying integer value. A C# enum variable can hold any
        /// value of that integer type, so an undefined value is not rejected on the managed side
        /// and reaches the component as is.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(222)]
        public virtual extern  bool IsPasswordSupported([In] ztvArcType ArcType);
        
        /// <summary>
        /// The BStr return marshaling copies the BSTR the component returns into a managed string
        /// and frees the native copy. The caller therefore owns the result and has nothing to
        /// release.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(230)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern  string ArcTypeName();
        
        /// <summary>
        /// PadChar is a 16-bit short rather than a char, so callers cast before the call; for
        /// example, (short)' ' passes 32 and (short)'-' passes 45. Attr is a plain int here,
        /// whereas MakeCabXClass's FileAttrToString takes a ztvFileAttr.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(231)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern  string FileAttrToString([In] int Attr, [In] short PadChar);
        
        /// <summary>
        /// A null managed string is marshaled as a null BSTR, not as an empty one, so null and ""
        /// are two different inputs as far as the component is concerned.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(234)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern  string GetFileType([In] [MarshalAs(UnmanagedType.BStr)] string FileName);
        
        /// <summary>
        /// Value is marshaled as a COM VARIANT_BOOL, so true crosses as -1 and false as 0. Attr
        /// uses the same ztvFileAttr type that GetAttributeState (DispId 292) takes.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(251)]
        public virtual extern  void SetAttributeState([In] ztvFileAttr Attr, [In] bool Value);
        
        /// <summary>
        /// Same signature as SetAttributeState but a distinct dispatch identifier (252 against
        /// 251). Swapping the two DispId values would silently swap the two operations for callers
        /// that bind by identifier.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(252)]
        public virtual extern  void SetAttributeExState([In] ztvFileAttr Attr, [In] bool Value);
        
        /// <summary>
        /// -552 is the standard dispatch identifier reserved for an about box. That is why the same
        /// value appears on AboutBox in every class of this file instead of following each class's
        /// own numbering.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(-552)]
        public virtual extern  void AboutBox();
        
        /// <summary>
        /// Count and GetCompressedFileCount (DispId 282) are separate calls with separate
        /// identifiers. Nothing in this code relates their results, so neither should be
        /// substituted for the other.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(291)]
        public virtual extern  int Count();
        
        /// <summary>
        /// Each call crosses into the component again, because nothing is cached on the managed
        /// side. The VARIANT_BOOL the component returns is converted back to a managed bool.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(292)]
        public virtual extern  bool GetAttributeState([In] ztvFileAttr Attr);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(293)]
        public virtual extern  bool GetAttributeExState([In] ztvFileAttr Attr);
        
        /// <summary>
        /// ztvCompressMethod is marshaled as its underlying integer, like the other enum parameters
        /// in this class.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(294)]
        public virtual extern  bool GetCompressMethodState([In] ztvCompressMethod CM);
        
        /// <summary>
        /// Code is handed over unchanged as an int. This signature does not constrain which codes
        /// are valid; that is decided inside the component.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(295)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern  string GetZtvStr([In] int Code);
        
        /// <summary>
        /// Pkd and UnPkd are strings, not numbers, so numeric values must be formatted as text
        /// before the call. The short result confines the answer to -32768 through 32767.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(296)]
        public virtual extern  short CalcRatio([In] [MarshalAs(UnmanagedType.BStr)] string Pkd, [In] [MarshalAs(UnmanagedType.BStr)] string UnPkd);
        
        /// <summary>
        /// Each call returns a freshly marshaled string. A comment read before SetArchiveComment
        /// (DispId 203) does not change afterwards, because managed strings are immutable.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(202)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern  string GetArchiveComment();
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(203)]
        public virtual extern  void SetArchiveComment([In] [MarshalAs(UnmanagedType.BStr)] string Cmnt);
        
        /// <summary>
        /// SetFileComment addresses an entry by the name in FName, while SetFileCommentByIndex
        /// (DispId 244) addresses it by position. Both hand the comment to the component as a BSTR.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(219)]
        public virtual extern  void SetFileComment([In] [MarshalAs(UnmanagedType.BStr)] string FName, [In] [MarshalAs(UnmanagedType.BStr)] string Cmnt);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(220)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern  string GetFileComment([In] [MarshalAs(UnmanagedType.BStr)] string FName);
        
        /// <summary>
        /// Index is a plain int with no managed range check. Its base and the behavior for an
        /// out-of-range value are settled inside the component, not here.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(244)]
        public virtual extern  void SetFileCommentByIndex([In] int Index, [In] [MarshalAs(UnmanagedType.BStr)] string Cmnt);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(245)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern  string GetFileCommentByIndex([In] int Index);
        
        /// <summary>
        /// Only the int crosses into the component. The returned BSTR becomes a managed string, and
        /// no lookup or validation is done on this side.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(281)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern  string GetFileNameByIndex([In] int Index);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(282)]
        public virtual extern  int GetCompressedFileCount();

        /// <summary>
        /// The encryption method comes back as a raw int that is not converted to any enum here.
        /// GetEncryptionMethodStr (DispId 224) returns text instead.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(218)]
        public virtual extern  int GetEncryptionMethod();
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(224)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern  string GetEncryptionMethodStr();
    }

    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.Guid("978CF7B4-76BA-4691-84C6-FB11432973AE")]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate | System.Runtime.InteropServices.TypeLibTypeFlags.FLicensed | System.Runtime.InteropServices.TypeLibTypeFlags.FControl)]
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.ComSourceInterfaces("ZTVXSuite.ILhaXEvents\0\0")]
    public partial class LhaXClass : ILhaX, LhaX, ILhaXEvents_Event {
        /// <summary>
        /// The same member names recur in JarXClass, MakeCabXClass and TarXClass with different
        /// dispatch identifiers. For example, Compress is 221 on JarXClass, 217 here, 223 on
        /// MakeCabXClass and 220 on TarXClass, so DispId values must not be copied from one class
        /// to another.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(217)]
        public virtual extern  int Compress();
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(218)]
        public virtual extern  bool IsPasswordSupported([In] ztvArcType ArcType);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(227)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern  string ArcTypeName();
        
        /// <summary>
        /// Attr is an int here as in JarXClass, and PadChar again needs a cast to short, e.g.
        /// (short)' ' gives 32.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(228)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern  string FileAttrToString([In] int Attr, [In] short PadChar);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(231)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern  string GetFileType([In] [MarshalAs(UnmanagedType.BStr)] string FileName);
        
        /// <summary>
        /// Identifiers 248 and 249 for the attribute setters sit three below JarXClass's 251 and
        /// 252. Keep each value matched to this class's own numbering when editing.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(248)]
        public virtual extern  void SetAttributeState([In] ztvFileAttr Attr, [In] bool Value);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(249)]
        public virtual extern  void SetAttributeExState([In] ztvFileAttr Attr, [In] bool Value);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(-552)]
        public virtual extern  void AboutBox();
        
        /// <summary>
        /// Count is 290 here against 291 on JarXClass; the getters that follow keep this one-lower
        /// offset through CalcRatio at 295.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(290)]
        public virtual extern  int Count();
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(291)]
        public virtual extern  bool GetAttributeState([In] ztvFileAttr Attr);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(292)]
        public virtual extern  bool GetAttributeExState([In] ztvFileAttr Attr);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(293)]
        public virtual extern  bool GetCompressMethodState([In] ztvCompressMethod CM);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(294)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern  string GetZtvStr([In] int Code);
        
        /// <summary>
        /// Like the other CalcRatio declarations, the inputs are BSTR strings and the result a
        /// short; only the dispatch identifier (295) differs.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(295)]
        public virtual extern  short CalcRatio([In] [MarshalAs(UnmanagedType.BStr)] string Pkd, [In] [MarshalAs(UnmanagedType.BStr)] string UnPkd);
    }
    
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.Guid("9AE2CCD2-3E5C-474D-8D49-A3759A0D3707")]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate | System.Runtime.InteropServices.TypeLibTypeFlags.FLicensed | System.Runtime.InteropServices.TypeLibTypeFlags.FControl)]
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.ComSourceInterfaces("ZTVXSuite.IMakeCabXEvents\0\0")]
    public partial class MakeCabXClass : IMakeCabX, MakeCabX, IMakeCabXEvents_Event {
        /// <summary>
        /// Dispatch identifiers in this class run higher than in the others for the same names. For
        /// example, Count is 299 here against 291 on JarXClass and 290 on LhaXClass.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(223)]
        public virtual extern  int Compress();
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(224)]
        public virtual extern  bool IsPasswordSupported([In] ztvArcType ArcType);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(236)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern  string ArcTypeName();
        
        /// <summary>
        /// Attr is typed as the ztvFileAttr enum here rather than int, and crosses as that enum's
        /// underlying integer. Code holding an int attribute value passes it with a cast such as
        /// (ztvFileAttr)attr.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(237)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern  string FileAttrToString([In] ztvFileAttr Attr, [In] short PadChar);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(240)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern  string GetFileType([In] [MarshalAs(UnmanagedType.BStr)] string FileName);
        
        /// <summary>
        /// Value crosses as a VARIANT_BOOL (true as -1, false as 0). Identifier 257 pairs with
        /// SetAttributeExState at 258.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(257)]
        public virtual extern  void SetAttributeState([In] ztvFileAttr Attr, [In] bool Value);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(258)]
        public virtual extern  void SetAttributeExState([In] ztvFileAttr Attr, [In] bool Value);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(-552)]
        public virtual extern  void AboutBox();
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(299)]
        public virtual extern  int Count();
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(300)]
        public virtual extern  bool GetAttributeState([In] ztvFileAttr Attr);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(301)]
        public virtual extern  bool GetAttributeExState([In] ztvFileAttr Attr);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(302)]
        public virtual extern  bool GetCompressMethodState([In] ztvCompressMethod CM);
        
        /// <summary>
        /// GetZtvStr is 303 on this class. A late-bound caller using JarXClass's 295 would reach a
        /// different member here.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(303)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern  string GetZtvStr([In] int Code);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(304)]
        public virtual extern  short CalcRatio([In] [MarshalAs(UnmanagedType.BStr)] string Pkd, [In] [MarshalAs(UnmanagedType.BStr)] string UnPkd);
    }
    
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.Guid("1D2EEB4E-E280-4D1B-B633-5BD6D8C394C5")]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate | System.Runtime.InteropServices.TypeLibTypeFlags.FLicensed | System.Runtime.InteropServices.TypeLibTypeFlags.FControl)]
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.ComSourceInterfaces("ZTVXSuite.IMakeSFXXEvents\0\0")]
    public partial class MakeSFXXClass : IMakeSFXX, MakeSFXX, IMakeSFXXEvents_Event {
        /// <summary>
        /// CreateSfx returns a bool, converted from the component's VARIANT_BOOL, where the
        /// Compress methods of the other classes return an int.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(201)]
        public virtual extern  bool CreateSfx();
        
        /// <summary>
        /// ArcTypeName sits at 205 on this class; the BSTR result is copied into a managed string
        /// and the native copy freed.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(205)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern  string ArcTypeName();
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(-552)]
        public virtual extern  void AboutBox();

        /// <summary>
        /// Code is passed through unchanged as an int, and the string comes back through the same
        /// BSTR marshaling as on the other classes.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(277)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern  string GetZtvStr([In] int Code);
    }
    
    /// <summary>
    /// FCanCreate lets the class be created directly, FLicensed flags it as a licensed class, and
    /// FControl flags it as a control. ClassInterfaceType.None means no class interface is
    /// generated, so only the listed interfaces are exposed to COM. The ComSourceInterfaces string
    /// is a list of event source interface names in which each name ends with a null character and
    /// the whole list ends with a second one.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.Guid("F535F9CB-27CB-48F9-B30E-F5116DF48A44")]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate | System.Runtime.InteropServices.TypeLibTypeFlags.FLicensed | System.Runtime.InteropServices.TypeLibTypeFlags.FControl)]
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.ComSourceInterfaces("ZTVXSuite.IRegArchiveXEvents\0\0")]
    public class RegArchiveXClass : IRegArchiveX, RegArchiveX, IRegArchiveXEvents_Event {
        /// <summary>
        /// Install returns a short while UnInstall and CheckExtensions return bools, so callers
        /// read the result of each call differently.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(201)]
        public virtual extern  short Install();
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(202)]
        public virtual extern  bool UnInstall();
        
        /// <summary>
        /// The bool result is converted from the VARIANT_BOOL the component returns.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(203)]
        public virtual extern  bool CheckExtensions();
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(-552)]
        public virtual extern  void AboutBox();
    }
    
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.Guid("4BE2243C-92AC-4A9F-BD5C-065166CBB6BE")]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate | System.Runtime.InteropServices.TypeLibTypeFlags.FLicensed | System.Runtime.InteropServices.TypeLibTypeFlags.FControl)]
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.ComSourceInterfaces("ZTVXSuite.ITarXEvents\0\0")]
    public partial class TarXClass : ITarX, TarX, ITarXEvents_Event {
        /// <summary>
        /// Members repeat JarXClass's names with this class's own dispatch identifiers; for
        /// example, Compress is 220 here against 221 on JarXClass.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(220)]
        public virtual extern  int Compress();
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(221)]
        public virtual extern  bool IsPasswordSupported([In] ztvArcType ArcType);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(231)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern  string ArcTypeName();
        
        /// <summary>
        /// Attr is a plain int and PadChar a short, so a character pad is cast first, e.g.
        /// (short)'-' gives 45.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(232)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern  string FileAttrToString([In] int Attr, [In] short PadChar);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(235)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern  string GetFileType([In] [MarshalAs(UnmanagedType.BStr)] string FileName);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(251)]
        public virtual extern  void SetAttributeState([In] ztvFileAttr Attr, [In] bool Value);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(252)]
        public virtual extern  void SetAttributeExState([In] ztvFileAttr Attr, [In] bool Value);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(-552)]
        public virtual extern  void AboutBox();
        
        /// <summary>
        /// Count is 294 on this class. It and the getters after it run consecutively up to
        /// CalcRatio at 299.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(294)]
        public virtual extern  int Count();
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(295)]
        public virtual extern  bool GetAttributeState([In] ztvFileAttr Attr);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(296)]
        public virtual extern  bool GetAttributeExState([In] ztvFileAttr Attr);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(297)]
        public virtual extern  bool GetCompressMethodState([In] ztvCompressMethod CM);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(298)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern  string GetZtvStr([In] int Code);
        
        /// <summary>
        /// As elsewhere, both inputs cross as BSTR strings and the short result limits the answer
        /// to -32768 through 32767.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(299)]
        public virtual extern  short CalcRatio([In] [MarshalAs(UnmanagedType.BStr)] string Pkd, [In] [MarshalAs(UnmanagedType.BStr)] string UnPkd);
    }
}
