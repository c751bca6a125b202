/*
 * Hosts a COM control on a Windows Forms form through AxHost, so .NET code can read and write its
 * settings, call its methods and receive its events. AxHost creates the COM object from the class
 * id given to the base constructor, then calls AttachInterfaces, which stores the object's IZipX
 * interface in ocx. Every property and method first checks ocx: while it is null the member throws
 * InvalidActiveXStateException, and otherwise it forwards the call and its arguments unchanged,
 * caching nothing on the managed side. For events, CreateSink connects an AxZipXEventMulticaster
 * to the object's IZipXEvents connection point and keeps the cookie, and DetachSink disconnects
 * it. Each public event has an internal Raise method that invokes its subscribers, if there are
 * any.
 */
namespace AxZTVXSuite
{
    using System;
    using System.ComponentModel;
    using System.Diagnostics;
    using System.Diagnostics.CodeAnalysis;
    using System.Drawing.Design;
    using System.Runtime.InteropServices;
    using System.Windows.Forms;
    using System.Windows.Forms.Design;
    using ZTVXSuite;


    /// <summary>
    /// DesignTimeVisible(true) lets form designers list and show the control. ClsidAttribute
    /// repeats, in braced form, the class id that the constructor passes to AxHost.
    /// </summary>
    [System.ComponentModel.DesignTimeVisibleAttribute(true)]
    [System.Windows.Forms.AxHost.ClsidAttribute("{6A52FD1E-5D2E-4A91-AADA-7F40D2DCAC06}")]
    public class AxZipX : AxHost
    {
        /// <summary>
        /// Typed IZipX view of the hosted COM object. It is assigned only in AttachInterfaces, and
        /// stays null before the object exists or if that cast failed. Each wrapper member tests it
        /// before forwarding.
        /// </summary>
        private ZTVXSuite.IZipX ocx;

        /// <summary>
        /// Sink object given to the connection point in CreateSink. Holding it in a field keeps it
        /// referenced for as long as the connection is open.
        /// </summary>
        private AxZipXEventMulticaster eventMulticaster;

        /// <summary>
        /// Handle for the event connection, created in CreateSink and disconnected in DetachSink.
        /// If CreateSink fails before assigning it, it keeps its previous value, which may be null;
        /// DetachSink then catches the NullReferenceException from Disconnect.
        /// </summary>
        private AxHost.ConnectionPointCookie cookie;

        /// <summary>
        /// Passes the class id, without braces, to AxHost. The base class creates the COM object
        /// later, when the control needs it, so ocx is still null when this constructor returns.
        /// </summary>
        public AxZipX() :
                base("6A52FD1E-5D2E-4A91-AADA-7F40D2DCAC06")
        {
            // Registers AboutBox as the handler AxHost uses for its About action. Registering the
            // delegate calls nothing, so doing it before ocx exists is harmless, but invoking the
            // action too early throws from AboutBox.
            this.SetAboutBoxDelegate(new AboutBoxDelegate(this.AboutBox));
        }

        /// <summary>
        /// Hidden serialization stops the designer from writing this value into form code, and
        /// DispId 205 ties the member to the matching COM dispatch id. The getter and setter each
        /// throw InvalidActiveXStateException while ocx is null. The exception names this member
        /// and whether a get or a set was attempted, which tells you which access came too early.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(205)]
        public virtual ZTVXSuite.ztvCompressionMethod CompressionMethod
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("CompressionMethod", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CompressionMethod;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("CompressionMethod", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.CompressionMethod = value;
            }
        }

        /// <summary>
        /// Read-write ztvSwitch value at DispId 216, with no range check. Any value the enum type
        /// can hold, including an undefined number cast to the enum, goes to the control as is.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(216)]
        public virtual ZTVXSuite.ztvSwitch Switch
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("Switch", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Switch;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("Switch", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Switch = value;
            }
        }

        /// <summary>
        /// Read-write ztvArcType at DispId 203. IsPasswordSupported takes the same enum type as an
        /// argument, but the wrapper does not feed this property into that method; callers pass the
        /// value themselves.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(203)]
        public virtual ZTVXSuite.ztvArcType ArcType
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ArcType", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ArcType;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ArcType", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ArcType = value;
            }
        }

        /// <summary>
        /// Read-write ztvCompressMethod at DispId 204. It is separate from CompressionMethod at
        /// DispId 205, which uses the ztvCompressionMethod enum. GetCompressMethodState accepts
        /// values of this same type.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(204)]
        public virtual ZTVXSuite.ztvCompressMethod CompressMethod
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("CompressMethod", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CompressMethod;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("CompressMethod", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.CompressMethod = value;
            }
        }

        /// <summary>
        /// Read-write ztvDateAttribute at DispId 226. DispIds in this class are not in member
        /// order, so the DispId attribute, not the member's position, links it to the COM property.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(226)]
        public virtual ZTVXSuite.ztvDateAttribute DateAttribute
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("DateAttribute", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DateAttribute;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("DateAttribute", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DateAttribute = value;
            }
        }

        /// <summary>
        /// String pass-through at DispId 206. Null or empty strings reach the control unchecked,
        /// and the control alone decides how to handle them.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(206)]
        public virtual string DefaultExt
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("DefaultExt", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DefaultExt;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("DefaultExt", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DefaultExt = value;
            }
        }

        /// <summary>
        /// Read-write ztvDeflateType at DispId 207. The buffer and clipboard compression methods
        /// take a level of this same type as an explicit argument, and the wrapper does not read
        /// this property for them.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(207)]
        public virtual ZTVXSuite.ztvDeflateType DeflateType
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("DeflateType", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DeflateType;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("DeflateType", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DeflateType = value;
            }
        }

        /// <summary>
        /// Read-write boolean at DispId 208. The value is marshaled through COM interop on each get
        /// and set.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(208)]
        public virtual bool EncryptHeaders
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("EncryptHeaders", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.EncryptHeaders;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("EncryptHeaders", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.EncryptHeaders = value;
            }
        }

        /// <summary>
        /// Read-write boolean at DispId 210. It sits between DispIds 209 and 211 in number, but not
        /// in declaration order.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(210)]
        public virtual bool IncludeHiddenDirs
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("IncludeHiddenDirs", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.IncludeHiddenDirs;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("IncludeHiddenDirs", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.IncludeHiddenDirs = value;
            }
        }

        /// <summary>
        /// Int pass-through at DispId 209. Zero and negative values are accepted here without any
        /// check.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(209)]
        public virtual int LeaveSpaceOnFirstDisk
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("LeaveSpaceOnFirstDisk", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.LeaveSpaceOnFirstDisk;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("LeaveSpaceOnFirstDisk", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.LeaveSpaceOnFirstDisk = value;
            }
        }

        /// <summary>
        /// String pass-through at DispId 211. The getter returns whatever string the control
        /// currently holds, and the setter hands the new string straight over.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(211)]
        public virtual string Password
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("Password", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Password;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("Password", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Password = value;
            }
        }

        /// <summary>
        ///This property is hidden
        ///</summary>		   
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(212)]
        [Browsable(false)]
        public virtual StdVCL.IStrings FileSpec
        {
            // Returns the control's StdVCL.IStrings list object at DispId 212 as a COM reference,
            // not a managed copy. If the control returns null, the caller receives null.
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("FileSpec", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FileSpec;
            }
            // Passes the caller's IStrings reference to the control at DispId 212. The wrapper
            // keeps no reference of its own to the list.
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("FileSpec", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.FileSpec = value;
            }
        }

        /// <summary>
        /// Read-write ztvStoredDirNames enum at DispId 213, forwarded without validation.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(213)]
        public virtual ZTVXSuite.ztvStoredDirNames StoredDirNames
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("StoredDirNames", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.StoredDirNames;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("StoredDirNames", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.StoredDirNames = value;
            }
        }

        /// <summary>
        ///This property is hidden
        ///</summary>		   
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Browsable(false)]
        [DispId(214)]
        public virtual StdVCL.IStrings StoreFilesOfType
        {
            // Same list pattern as FileSpec, at DispId 214: the getter returns the COM list
            // reference the control holds, and the setter hands it one.
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("StoreFilesOfType", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.StoreFilesOfType;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("StoreFilesOfType", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.StoreFilesOfType = value;
            }
        }

        /// <summary>
        /// Read-write boolean at DispId 215.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(215)]
        public virtual bool StoreEmptySubDirs
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("StoreEmptySubDirs", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.StoreEmptySubDirs;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("StoreEmptySubDirs", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.StoreEmptySubDirs = value;
            }
        }

        /// <summary>
        /// String pass-through at DispId 217. No path checks are made here; the value goes to the
        /// control exactly as given.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(217)]
        public virtual string TempDir
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("TempDir", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.TempDir;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("TempDir", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.TempDir = value;
            }
        }

        /// <summary>
        /// Read-write ztvDeleteOptions enum at DispId 227.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(227)]
        public virtual ZTVXSuite.ztvDeleteOptions DeleteOptions
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("DeleteOptions", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DeleteOptions;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("DeleteOptions", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DeleteOptions = value;
            }
        }

        /// <summary>
        ///This property is hidden
        ///</summary>		   
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(228)]
        [Browsable(false)]
        public virtual StdVCL.IStrings ExcludeSpec
        {
            // IStrings list at DispId 228, exposed in the same way as FileSpec and
            // StoreFilesOfType.
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ExcludeSpec", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ExcludeSpec;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ExcludeSpec", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ExcludeSpec = value;
            }
        }

        /// <summary>
        /// Read-write boolean at DispId 229.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(229)]
        public virtual bool RecurseDirs
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("RecurseDirs", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.RecurseDirs;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("RecurseDirs", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.RecurseDirs = value;
            }
        }

        /// <summary>
        /// String pass-through at DispId 223. It is separate from ArchiveFile at DispId 225; the
        /// wrapper does not keep the two in sync.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(223)]
        public virtual string FileName
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("FileName", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FileName;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("FileName", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.FileName = value;
            }
        }

        /// <summary>
        /// String pass-through at DispId 225, forwarded unchanged in both directions.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(225)]
        public virtual string ArchiveFile
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ArchiveFile", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ArchiveFile;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ArchiveFile", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ArchiveFile = value;
            }
        }

        /// <summary>
        /// Read-write boolean at DispId 254. The getters that follow, up to TranslateOemChar, have
        /// no setter at all.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(254)]
        public virtual bool Cancel
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("Cancel", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Cancel;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("Cancel", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Cancel = value;
            }
        }

        /// <summary>
        /// Read-only: only a getter exists, so assigning CRC does not compile. The result is a
        /// signed int, so if the control treats the value as unsigned, one with the top bit set
        /// reads as negative. For example, 0xFFFFFFFF arrives as -1, and unchecked((uint)value)
        /// restores it.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(256)]
        public virtual int CRC
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("CRC", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.CRC;
            }
        }

        /// <summary>
        /// Read-only DateTime at DispId 257, converted from the COM date by interop. ArchiveDate,
        /// further down, is exposed as a plain int instead.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(257)]
        public virtual System.DateTime Date
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("Date", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Date;
            }
        }

        /// <summary>
        /// Read-only boolean at DispId 258.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(258)]
        public virtual bool Encrypted
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("Encrypted", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Encrypted;
            }
        }

        /// <summary>
        /// Read-only int at DispId 260. InternalAttr, which follows, uses ushort instead.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(260)]
        public virtual int ExternalAttr
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ExternalAttr", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ExternalAttr;
            }
        }

        /// <summary>
        /// Read-only ushort at DispId 261, so its range is 0 to 65535 and it can never be negative,
        /// unlike the int ExternalAttr.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(261)]
        public virtual ushort InternalAttr
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("InternalAttr", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.InternalAttr;
            }
        }

        /// <summary>
        /// Read-only short at DispId 266, the same type that CalcRatio returns.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(266)]
        public virtual short Ratio
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("Ratio", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Ratio;
            }
        }

        /// <summary>
        /// Read-only string at DispId 267. wCompressionMethod at DispId 274 exposes a short
        /// instead; the wrapper does not derive either one from the other.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(267)]
        public virtual string sCompressionMethod
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("sCompressionMethod", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.sCompressionMethod;
            }
        }

        /// <summary>
        /// Read-only string at DispId 273.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(273)]
        public virtual string VolumeName
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("VolumeName", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VolumeName;
            }
        }

        /// <summary>
        /// Read-only short at DispId 274, in the range -32768 to 32767 as marshaled.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(274)]
        public virtual short wCompressionMethod
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("wCompressionMethod", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.wCompressionMethod;
            }
        }

        /// <summary>
        /// Read-write boolean at DispId 275, the only setter among the members from DispId 256
        /// onward.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(275)]
        public virtual bool TranslateOemChar
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("TranslateOemChar", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.TranslateOemChar;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("TranslateOemChar", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.TranslateOemChar = value;
            }
        }

        /// <summary>
        /// Read-only int at DispId 277. It is not converted to DateTime here, unlike Date.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(277)]
        public virtual int ArchiveDate
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("ArchiveDate", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ArchiveDate;
            }
        }

        /// <summary>
        /// Read-only at DispId 264, delivered as a string rather than a number. Parse it before
        /// doing arithmetic; long.Parse avoids overflow for values above int.MaxValue, such as
        /// "3000000000".
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(264)]
        public virtual string PackedSize
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("PackedSize", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.PackedSize;
            }
        }

        /// <summary>
        /// Read-only string at DispId 272, in the same string form as PackedSize; CalcRatio takes
        /// strings of this kind as its two arguments.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(272)]
        public virtual string UnpackedSize
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("UnpackedSize", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.UnpackedSize;
            }
        }

        /// <summary>
        /// String pass-through at DispId 283, read-write.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(283)]
        public virtual string DefaultDir
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("DefaultDir", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DefaultDir;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("DefaultDir", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DefaultDir = value;
            }
        }

        /// <summary>
        /// Read-write int at DispId 284. Any int, including negatives, is passed whole, and the
        /// wrapper inspects no part of it.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(284)]
        public virtual int Attributes
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("Attributes", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Attributes;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("Attributes", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Attributes = value;
            }
        }

        /// <summary>
        /// Read-write int at DispId 285, forwarded in the same way as Attributes at DispId 284.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(285)]
        public virtual int AttributesEx
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("AttributesEx", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.AttributesEx;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("AttributesEx", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.AttributesEx = value;
            }
        }

        /// <summary>
        /// Read-write boolean at DispId 233.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(233)]
        public virtual bool VerifyBeforeDelete
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("VerifyBeforeDelete", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VerifyBeforeDelete;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("VerifyBeforeDelete", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.VerifyBeforeDelete = value;
            }
        }

        /// <summary>
        /// Read-write ztvEncryptionMethod at DispId 237. GetEncryptionMethod, below, returns a
        /// plain int rather than this enum.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(237)]
        public virtual ZTVXSuite.ztvEncryptionMethod EncryptionMethodUsed
        {
            get
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("EncryptionMethodUsed", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.EncryptionMethodUsed;
            }
            set
            {
                if ((this.ocx == null))
                {
                    throw new AxHost.InvalidActiveXStateException("EncryptionMethodUsed", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.EncryptionMethodUsed = value;
            }
        }

        /// <summary>
        /// The events use field-like syntax, so each one is a delegate field that stays null until
        /// a handler subscribes; the Raise methods at the end test for that null. Most use delegate
        /// types from ZTVXSuite, while OnTmpFileMoveEnd, OnActivate and OnDeactivate use
        /// System.EventHandler with plain EventArgs.
        /// </summary>
        public event IZipXEvents_OnTmpFileProgressEventHandler OnTmpFileProgress;

        public event IZipXEvents_OnTmpFileMoveBeginEventHandler OnTmpFileMoveBegin;

        /// <summary>
        /// Uses System.EventHandler, so handlers receive EventArgs with no extra data, unlike
        /// OnTmpFileMoveBegin above.
        /// </summary>
        public event System.EventHandler OnTmpFileMoveEnd;

        public event IZipXEvents_OnBeginEventHandler OnBegin;

        public event IZipXEvents_OnDeleteFileEventHandler OnDeleteFile;

        public event IZipXEvents_OnDiskWriteProtectErrEventHandler OnDiskWriteProtectErr;

        public event IZipXEvents_OnDiskInDrvErrEventHandler OnDiskInDrvErr;

        public event IZipXEvents_OnDiskSpanFileExistsEventHandler OnDiskSpanFileExists;

        public event IZipXEvents_OnEndEventHandler OnEnd;

        public event IZipXEvents_OnErrorEventHandler OnError;

        public event IZipXEvents_OnRecurseDirEventHandler OnRecurseDir;

        public event IZipXEvents_OnInsertDiskEventHandler OnInsertDisk;

        public event IZipXEvents_OnNonWriteableArchiveEventHandler OnNonWriteableArchive;

        public event IZipXEvents_OnProgressEventHandler OnProgress;

        public event IZipXEvents_OnReadEventHandler OnRead;

        public event IZipXEvents_OnRenameDupeFileEventHandler OnRenameDupeFile;

        /// <summary>
        /// OnActivate and OnDeactivate are raised only through their Raise methods below, not from
        /// the Control base class's own focus handling.
        /// </summary>
        public event System.EventHandler OnActivate;

        public event System.EventHandler OnDeactivate;

        public event IZipXEvents_OnElapsedTimeEventHandler OnElapsedTime;

        public event IZipXEvents_OnReplaceFileEventHandler OnReplaceFile;

        public event IZipXEvents_OnFileScanStatusEventHandler OnFileScanStatus;

        public event IZipXEvents_OnClearDiskEventHandler OnClearDisk;

        public event IZipXEvents_OnExcludeFileEventHandler OnExcludeFile;

        /// <summary>
        /// Also the target of the delegate registered in the constructor, and public, so code can
        /// call it directly. It reports the MethodInvoke kind in its exception when ocx is not yet
        /// set.
        /// </summary>
        public virtual void AboutBox()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("AboutBox", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.AboutBox();
        }

        /// <summary>
        /// Returns the control's int result on each call, with nothing cached, so the value can
        /// differ from one call to the next.
        /// </summary>
        public virtual int Count()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("Count", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Count();
        }

        /// <summary>
        /// Reads the state of one ztvFileAttr value. SetAttributeState is the matching setter;
        /// GetAttributeExState and SetAttributeExState are a second pair over the same enum type.
        /// </summary>
        public virtual bool GetAttributeState(ZTVXSuite.ztvFileAttr attr)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("GetAttributeState", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetAttributeState(attr);
        }

        /// <summary>
        /// Counterpart of GetAttributeState, using DispIds bound in the IZipX interface rather than
        /// in this class.
        /// </summary>
        public virtual bool GetAttributeExState(ZTVXSuite.ztvFileAttr attr)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("GetAttributeExState", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetAttributeExState(attr);
        }

        /// <summary>
        /// Queries one ztvCompressMethod value and returns the control's bool unchanged.
        /// </summary>
        public virtual bool GetCompressMethodState(ZTVXSuite.ztvCompressMethod cM)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("GetCompressMethodState", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetCompressMethodState(cM);
        }

        /// <summary>
        /// Asks the control for the string that matches an int code. Unknown or negative codes are
        /// passed on, and the control decides the result.
        /// </summary>
        public virtual string GetZtvStr(int code)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("GetZtvStr", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetZtvStr(code);
        }

        /// <summary>
        /// Takes two sizes as strings, matching the string type of PackedSize and UnpackedSize, and
        /// returns a short, the same type as Ratio. Neither string is parsed or checked here.
        /// </summary>
        public virtual short CalcRatio(string pkd, string unPkd)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("CalcRatio", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.CalcRatio(pkd, unPkd);
        }

        /// <summary>
        /// Getter half of a pair with SetArchiveComment; the wrapper stores nothing between the two
        /// calls.
        /// </summary>
        public virtual string GetArchiveComment()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("GetArchiveComment", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetArchiveComment();
        }

        /// <summary>
        /// Passes the comment string, null included, straight to the control.
        /// </summary>
        public virtual void SetArchiveComment(string cmnt)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("SetArchiveComment", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetArchiveComment(cmnt);
        }

        /// <summary>
        /// Addresses an entry by name. SetFileCommentByIndex does the same by position, and the
        /// wrapper does not map between names and indexes.
        /// </summary>
        public virtual void SetFileComment(string fName, string cmnt)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("SetFileComment", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetFileComment(fName, cmnt);
        }

        /// <summary>
        /// Reads the comment for a named entry; an unknown name is handled by the control, not
        /// here.
        /// </summary>
        public virtual string GetFileComment(string fName)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("GetFileComment", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetFileComment(fName);
        }

        /// <summary>
        /// The index is not range-checked here; any int, including a negative one, reaches the
        /// control.
        /// </summary>
        public virtual void SetFileCommentByIndex(int index, string cmnt)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("SetFileCommentByIndex", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetFileCommentByIndex(index, cmnt);
        }

        /// <summary>
        /// Index-based read paired with SetFileCommentByIndex, with the same lack of bounds checks.
        /// </summary>
        public virtual string GetFileCommentByIndex(int index)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("GetFileCommentByIndex", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetFileCommentByIndex(index);
        }

        /// <summary>
        /// Returns the control's name for an index; GetFileNameByIndex and Count come back from
        /// separate calls into the control.
        /// </summary>
        public virtual string GetFileNameByIndex(int index)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("GetFileNameByIndex", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetFileNameByIndex(index);
        }

        /// <summary>
        /// Returns an int straight from the control and is distinct from Count(); the wrapper does
        /// not compare the two.
        /// </summary>
        public virtual int GetCompressedFileCount()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("GetCompressedFileCount", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetCompressedFileCount();
        }

        /// <summary>
        /// The buffer address is passed as an int, and cRC and compSize come back through out
        /// parameters. The memory at that address must stay valid and in place for bufLen bytes
        /// during the call, for example by pinning a managed array. The bool result is returned as
        /// the control gives it.
        /// </summary>
        public virtual bool CompressBufToClipboard(int ptrBuf, int bufLen, ZTVXSuite.ztvDeflateType level, out int cRC, out int compSize)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("CompressBufToClipboard", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.CompressBufToClipboard(ptrBuf, bufLen, level, out cRC, out compSize);
        }

        /// <summary>
        /// Takes a file path and returns an int from the control. The path is not checked or
        /// normalized here.
        /// </summary>
        public virtual int CalcFileCRC32(string fileName)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("CalcFileCRC32", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.CalcFileCRC32(fileName);
        }

        /// <summary>
        /// Works on raw memory given as an address and a length. As with the clipboard method, the
        /// caller keeps that memory alive and unmoved while the call runs.
        /// </summary>
        public virtual int CalcBufCRC32(int ptrBuf, int bufLen)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("CalcBufCRC32", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.CalcBufCRC32(ptrBuf, bufLen);
        }

        /// <summary>
        /// Reads from a path instead of a buffer, with the same level type and the same out results
        /// as CompressBufToClipboard.
        /// </summary>
        public virtual bool CompressFileToClipboard(string inFile, ZTVXSuite.ztvDeflateType level, out int cRC, out int compSize)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("CompressFileToClipboard", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.CompressFileToClipboard(inFile, level, out cRC, out compSize);
        }

        /// <summary>
        /// ptrBuf and bufLen are ref parameters, so the control can overwrite the address and
        /// length the caller holds. Read both back after the call rather than reusing the values
        /// passed in; cRC is returned through an out parameter.
        /// </summary>
        public virtual void CompressBufToBuf(ref int ptrBuf, ref int bufLen, ZTVXSuite.ztvDeflateType level, out int cRC)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("CompressBufToBuf", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.CompressBufToBuf(ref ptrBuf, ref bufLen, level, out cRC);
        }

        /// <summary>
        /// Takes an address and a length as ints and returns nothing. The wrapper tracks no
        /// buffers, so matching each call with the right pointer and length is the caller's job.
        /// </summary>
        public virtual void FreeBuf(int ptrBuf, int bufLen)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("FreeBuf", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.FreeBuf(ptrBuf, bufLen);
        }

        /// <summary>
        /// Returns a plain int, not the ztvEncryptionMethod enum used by EncryptionMethodUsed.
        /// </summary>
        public virtual int GetEncryptionMethod()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("GetEncryptionMethod", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetEncryptionMethod();
        }

        /// <summary>
        /// String counterpart of GetEncryptionMethod, fetched by its own separate call.
        /// </summary>
        public virtual string GetEncryptionMethodStr()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("GetEncryptionMethodStr", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetEncryptionMethodStr();
        }

        /// <summary>
        /// The int result comes straight from the control. The wrapper neither interprets it nor
        /// throws on any value, so callers must check it themselves.
        /// </summary>
        public virtual int Compress()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("Compress", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Compress();
        }

        /// <summary>
        /// Takes the archive type as an argument instead of reading ArcType, so it can be asked
        /// about any value of the enum.
        /// </summary>
        public virtual bool IsPasswordSupported(ZTVXSuite.ztvArcType arcType)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("IsPasswordSupported", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.IsPasswordSupported(arcType);
        }

        /// <summary>
        /// Takes no arguments and returns the control's string.
        /// </summary>
        public virtual string ArcTypeName()
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("ArcTypeName", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ArcTypeName();
        }

        /// <summary>
        /// padChar is a short, so a character must be cast first; for example, (short)'-' passes
        /// 45.
        /// </summary>
        public virtual string FileAttrToString(ZTVXSuite.ztvFileAttr attr, short padChar)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("FileAttrToString", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.FileAttrToString(attr, padChar);
        }

        /// <summary>
        /// Passes a file name and returns the control's string. Nothing is read from disk on the
        /// managed side.
        /// </summary>
        public virtual string GetFileType(string fileName)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("GetFileType", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetFileType(fileName);
        }

        /// <summary>
        /// Setter paired with GetAttributeState over ztvFileAttr. Unlike the Attributes property,
        /// it addresses one enum value at a time.
        /// </summary>
        public virtual void SetAttributeState(ZTVXSuite.ztvFileAttr attr, bool value)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("SetAttributeState", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetAttributeState(attr, value);
        }

        /// <summary>
        /// Setter paired with GetAttributeExState, used the same way as SetAttributeState.
        /// </summary>
        public virtual void SetAttributeExState(ZTVXSuite.ztvFileAttr attr, bool value)
        {
            if ((this.ocx == null))
            {
                throw new AxHost.InvalidActiveXStateException("SetAttributeExState", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetAttributeExState(attr, value);
        }

        /// <summary>
        /// AxHost calls this to connect events, after AttachInterfaces has set ocx. The multicaster
        /// is built first because the cookie constructor needs it as the sink.
        /// ConnectionPointCookie then looks up the object's IZipXEvents connection point and
        /// registers the sink there. Any exception, including one thrown when that connection point
        /// is missing, is caught and dropped, and then no events arrive.
        /// </summary>
        protected override void CreateSink()
        {
            try
            {
                this.eventMulticaster = new AxZipXEventMulticaster(this);
                // If this line throws, eventMulticaster is already set but cookie keeps its
                // previous value, which DetachSink later relies on.
                this.cookie = new AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(ZTVXSuite.IZipXEvents));
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// AxHost calls this when it tears down the event connection. Disconnect removes the sink
        /// from the connection point. A null cookie or a failed disconnect is caught, so teardown
        /// carries on.
        /// </summary>
        protected override void DetachSink()
        {
            try
            {
                this.cookie.Disconnect();
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// AxHost calls this once GetOcx can return the created COM object, and casting it queries
        /// for IZipX. If the cast throws, the exception is dropped and ocx stays null, so every
        /// wrapper member then throws InvalidActiveXStateException, and CreateSink has no object to
        /// connect to.
        /// </summary>
        protected override void AttachInterfaces()
        {
            try
            {
                this.ocx = ((ZTVXSuite.IZipX)(this.GetOcx()));
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// Internal, so only code in this assembly can raise the event. The sender and event object
        /// are forwarded unchanged, and with no subscribers the call does nothing. Handlers run in
        /// subscription order, and if one throws, the ones after it are skipped.
        /// </summary>
        internal void RaiseOnOnTmpFileProgress(object sender, IZipXEvents_OnTmpFileProgressEvent e)
        {
            if ((this.OnTmpFileProgress != null))
            {
                this.OnTmpFileProgress(sender, e);
            }
        }

        /// <summary>
        /// Same null check and forwarding as the other Raise methods, for the OnTmpFileMoveBegin
        /// delegate type.
        /// </summary>
        internal void RaiseOnOnTmpFileMoveBegin(object sender, IZipXEvents_OnTmpFileMoveBeginEvent e)
        {
            if ((this.OnTmpFileMoveBegin != null))
            {
                this.OnTmpFileMoveBegin(sender, e);
            }
        }

        /// <summary>
        /// Takes plain EventArgs because OnTmpFileMoveEnd is a System.EventHandler.
        /// </summary>
        internal void RaiseOnOnTmpFileMoveEnd(object sender, System.EventArgs e)
        {
            if ((this.OnTmpFileMoveEnd != null))
            {
                this.OnTmpFileMoveEnd(sender, e);
            }
        }

        /// <summary>
        /// Forwards to OnBegin subscribers; does nothing if there are none.
        /// </summary>
        internal void RaiseOnOnBegin(object sender, IZipXEvents_OnBeginEvent e)
        {
            if ((this.OnBegin != null))
            {
                this.OnBegin(sender, e);
            }
        }

        /// <summary>
        /// Forwards to OnDeleteFile subscribers with the event object unchanged.
        /// </summary>
        internal void RaiseOnOnDeleteFile(object sender, IZipXEvents_OnDeleteFileEvent e)
        {
            if ((this.OnDeleteFile != null))
            {
                this.OnDeleteFile(sender, e);
            }
        }

        /// <summary>
        /// Forwards the OnDiskWriteProtectErr event object unchanged to its handlers.
        /// </summary>
        internal void RaiseOnOnDiskWriteProtectErr(object sender, IZipXEvents_OnDiskWriteProtectErrEvent e)
        {
            if ((this.OnDiskWriteProtectErr != null))
            {
                this.OnDiskWriteProtectErr(sender, e);
            }
        }

        /// <summary>
        /// Same pattern, for OnDiskInDrvErr.
        /// </summary>
        internal void RaiseOnOnDiskInDrvErr(object sender, IZipXEvents_OnDiskInDrvErrEvent e)
        {
            if ((this.OnDiskInDrvErr != null))
            {
                this.OnDiskInDrvErr(sender, e);
            }
        }

        /// <summary>
        /// Same pattern, for OnDiskSpanFileExists.
        /// </summary>
        internal void RaiseOnOnDiskSpanFileExists(object sender, IZipXEvents_OnDiskSpanFileExistsEvent e)
        {
            if ((this.OnDiskSpanFileExists != null))
            {
                this.OnDiskSpanFileExists(sender, e);
            }
        }

        /// <summary>
        /// Forwards to OnEnd subscribers. An exception from a handler propagates to whoever called
        /// this method.
        /// </summary>
        internal void RaiseOnOnEnd(object sender, IZipXEvents_OnEndEvent e)
        {
            if ((this.OnEnd != null))
            {
                this.OnEnd(sender, e);
            }
        }

        /// <summary>
        /// Forwards to OnError subscribers; with none attached, the event object is simply
        /// discarded.
        /// </summary>
        internal void RaiseOnOnError(object sender, IZipXEvents_OnErrorEvent e)
        {
            if ((this.OnError != null))
            {
                this.OnError(sender, e);
            }
        }

        /// <summary>
        /// Same pattern, for OnRecurseDir.
        /// </summary>
        internal void RaiseOnOnRecurseDir(object sender, IZipXEvents_OnRecurseDirEvent e)
        {
            if ((this.OnRecurseDir != null))
            {
                this.OnRecurseDir(sender, e);
            }
        }

        /// <summary>
        /// Same pattern, for OnInsertDisk.
        /// </summary>
        internal void RaiseOnOnInsertDisk(object sender, IZipXEvents_OnInsertDiskEvent e)
        {
            if ((this.OnInsertDisk != null))
            {
                this.OnInsertDisk(sender, e);
            }
        }

        /// <summary>
        /// Same pattern, for OnNonWriteableArchive.
        /// </summary>
        internal void RaiseOnOnNonWriteableArchive(object sender, IZipXEvents_OnNonWriteableArchiveEvent e)
        {
            if ((this.OnNonWriteableArchive != null))
            {
                this.OnNonWriteableArchive(sender, e);
            }
        }

        /// <summary>
        /// Forwards to OnProgress handlers synchronously, on the thread that called this method.
        /// </summary>
        internal void RaiseOnOnProgress(object sender, IZipXEvents_OnProgressEvent e)
        {
            if ((this.OnProgress != null))
            {
                this.OnProgress(sender, e);
            }
        }

        /// <summary>
        /// Same pattern, for OnRead.
        /// </summary>
        internal void RaiseOnOnRead(object sender, IZipXEvents_OnReadEvent e)
        {
            if ((this.OnRead != null))
            {
                this.OnRead(sender, e);
            }
        }

        /// <summary>
        /// Same pattern, for OnRenameDupeFile.
        /// </summary>
        internal void RaiseOnOnRenameDupeFile(object sender, IZipXEvents_OnRenameDupeFileEvent e)
        {
            if ((this.OnRenameDupeFile != null))
            {
                this.OnRenameDupeFile(sender, e);
            }
        }

        /// <summary>
        /// Takes plain EventArgs because OnActivate is a System.EventHandler.
        /// </summary>
        internal void RaiseOnOnActivate(object sender, System.EventArgs e)
        {
            if ((this.OnActivate != null))
            {
                this.OnActivate(sender, e);
            }
        }

        /// <summary>
        /// Takes plain EventArgs, like the OnActivate Raise method.
        /// </summary>
        internal void RaiseOnOnDeactivate(object sender, System.EventArgs e)
        {
            if ((this.OnDeactivate != null))
            {
                this.OnDeactivate(sender, e);
            }
        }

        /// <summary>
        /// Same pattern, for OnElapsedTime.
        /// </summary>
        internal void RaiseOnOnElapsedTime(object sender, IZipXEvents_OnElapsedTimeEvent e)
        {
            if ((this.OnElapsedTime != null))
            {
                this.OnElapsedTime(sender, e);
            }
        }

        /// <summary>
        /// Same pattern, for OnReplaceFile.
        /// </summary>
        internal void RaiseOnOnReplaceFile(object sender, IZipXEvents_OnReplaceFileEvent e)
        {
            if ((this.OnReplaceFile != null))
            {
                this.OnReplaceFile(sender, e);
            }
        }

        /// <summary>
        /// Same pattern, for OnFileScanStatus.
        /// </summary>
        internal void RaiseOnOnFileScanStatus(object sender, IZipXEvents_OnFileScanStatusEvent e)
        {
            if ((this.OnFileScanStatus != null))
            {
                this.OnFileScanStatus(sender, e);
            }
        }

        /// <summary>
        /// Same pattern, for OnClearDisk.
        /// </summary>
        internal void RaiseOnOnClearDisk(object sender, IZipXEvents_OnClearDiskEvent e)
        {
            if ((this.OnClearDisk != null))
            {
                this.OnClearDisk(sender, e);
            }
        }

        /// <summary>
        /// The last Raise method; like the others, it forwards only when OnExcludeFile has at least
        /// one subscriber.
        /// </summary>
        internal void RaiseOnOnExcludeFile(object sender, IZipXEvents_OnExcludeFileEvent e)
        {
            if ((this.OnExcludeFile != null))
            {
                this.OnExcludeFile(sender, e);
            }
        }
    }
}
