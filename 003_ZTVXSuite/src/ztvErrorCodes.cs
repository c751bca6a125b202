/*
 * Declares the ztvErrorCodes COM enum, a table of integer codes grouped in bands that start at
 * E_BASE 25100, V_BASE 25900, F_BASE 26000 and M_BASE 26500. Members with no initializer take the
 * previous value plus one, while explicit values leave gaps. The list is not in strict value
 * order, since the last three members belong back in the E_ band.
 */
#pragma warning disable 1591

using System;
using System.Runtime.InteropServices;

namespace ZTVXSuite
{
    [Guid("084B9A35-59E9-4651-9D71-A09F13898587")]
    public enum ztvErrorCodes
    {
        /// <summary>
        /// Counting on from here, E_64BITHEADER takes 25101, E_32BITHEADER 25102 and E_ARCREGISTRY
        /// 25104, which leaves 25105 unused before E_ATTRREADONLY.
        /// </summary>
        E_BASE = 25100,
        E_64BITHEADER,
        E_32BITHEADER,
        E_ACEDLLERR,
        E_ARCREGISTRY,
        E_ATTRREADONLY = 25106,
        E_ATTRHIDDEN,
        E_ATTRSYSFILE,
        E_ATTRDIRECTORY = 25110,
        A_ATTRVOLUMEID = 25112,
        A_FILEATTR,
        E_BADHEADR,
        E_BADBLOCK = 25116,
        E_BADTABLE = 25120,
        E_BADCODE,
        E_BADCOMNT,
        E_BEGIN,
        E_BITSERR = 25134,
        E_BROKENINDEX,
        E_FWRITE,
        E_CABSETERR,
        E_FCLOSE,
        E_CODESET,
        E_CORRUPTINPUT,
        E_CREATEDIR = 25150,
        E_CRCERROR,
        E_DECTREE,
        E_DECOMPRESSERR,
        E_DISKLABELERROR,
        E_DISKLABELSERIAL,
        E_DISKSPACE,
        E_DIRCREATEFAIL,
        E_DIRNOTFOUND,
        E_DIRUSECUR,
        E_DISKFULL,
        E_DRIVEERR = 25170,
        E_DRVPROTECTED,
        E_NOEOF,
        E_EOF = 25176,
        E_EOL,
        E_EOLNOTFOUND,
        E_EOFNOTFOUND,
        E_FDELETE,
        E_EXECFAILED = 25190,
        E_FILESMATCH,
        E_FILENOTFOUND,
        E_FILESIZEMATCH,
        E_FILETOBIG,
        E_FLAGSUNKNOWN = 25230,
        E_FLATSB = 25232,
        E_FOPEN = 25235,
        E_FREAD,
        E_FCREATE,
        E_HEADRCRC,
        E_HDRERROR,
        E_LINEBREAK,
        E_LINEBEGIN,
        E_ILLEGALCHAR,
        E_INDEXBROKEN,
        E_INVALIDARC,
        E_INVALIDFN,
        E_SENDBITLEN,
        E_BITCOUNT,
        E_INVALIDLEN,
        E_LOCALHDR,
        E_LOOKAHEAD,
        E_MAXVOL,
        E_MEMERR = 25253,
        E_MEMSTRMERR,
        E_MEMSTREAM,
        E_FILESIZEEXCEED,
        E_FILESTREAM = 25258,
        E_NOCENTHDR,
        E_NORARDLL,
        E_NOCABDLL,
        E_NOACEDLL,
        E_MULTIVOL,
        E_MULTIPARTGZIP,
        E_NESTDIR,
        E_NODECODE,
        E_NOPASSWORD,
        E_NOTHINGTODO,
        /// <summary>
        /// Values stay unique only because each initializer lands above the running count: a member
        /// added right after E_REQUIREDEVENT would get 25271 and clash with E_REQUIREDPROPERTY.
        /// </summary>
        E_REQUIREDEVENT = 25270,
        E_REQUIREDPROPERTY = 25271,
        E_QUOTESYNTAX = 25280,
        E_PARANSYNTAX,
        E_PROTECTED = 25290,
        E_REGERROR,
        E_SEEKERR,
        E_SHANNONFANO,
        E_SHNODESKTOP,
        E_SHSPECFOLDR,
        E_SHMEMALLOC,
        E_SRCHMODE = 25300,
        E_STACK = 25305,
        E_STREAMERROR = 25310,
        E_STREAMSUPPORT = 25324,
        E_TIMERERROR,
        E_UNKNMETH,
        E_UNKNTYPE,
        E_UNKNVERS,
        E_UPDATE = 25350,
        E_UNKNOWN = 25355,
        E_VERSIONERR = 25402,
        E_USERCANCEL = 25443,
        E_VOLSEQUENCE = 25446,
        E_WIN32,
        /// <summary>
        /// V_VOLFIRST through V_INSERTLASTDISK count up from here, taking 25901 to 25906.
        /// </summary>
        V_BASE = 25900,
        V_VOLFIRST,
        V_VOLPREV,
        V_VOLNEXT,
        V_VOLNOTINSET,
        V_INSERTFIRSTDISK,
        V_INSERTLASTDISK,
        F_BASE = 26000,
        F_ZIPTV,
        F_UNSFX,
        M_BASE = 26500,
        M_ENCRYPT = 26513,
        M_INVALIDPW = 26517,
        M_PASSWORDFAILED = 26522,
        M_SKIPFILE = 26800,
        M_NOTHING = 26859,
        M_DIRNOTEXIST = 26899,
        /// <summary>
        /// E_BADOFFSET is listed last, but its value 25115 fills the gap between E_BADHEADR (25114)
        /// and E_BADBLOCK (25116).
        /// </summary>
        E_BADOFFSET = 25115,
        /// <summary>
        /// E_SIZETOSMALL (25297) and E_SIZETOBIG (25298) follow E_SHMEMALLOC (25296) and come
        /// before E_SRCHMODE (25300).
        /// </summary>
        E_SIZETOSMALL = 25297,
        E_SIZETOBIG = 25298
    }
}
