/*
 * Declares the ztvCompressMethod COM enum, thirteen members valued 0 to 12; GetCompressMethodState
 * takes it as its argument.
 */
#pragma warning disable 1591

namespace ZTVXSuite
{
    using System;
    using System.Runtime.InteropServices;

    [Guid("AC6FAA40-1913-4026-AEE2-04DC55512B79")]
    public enum ztvCompressMethod
    {
        cmStore,
        cmDeflate,
        cmFuse,
        cmFrozen5,
        cmFrozen6,
        cmMsZip,
        cmLzx,
        cmQuantum,
        cmUUEncode,
        cmXXEncode,
        cmBase64,
        cmTarred,
        cmTarGzip
    }
}
