/*
 * Declares ztvEncryptionMethod, six values running from emNone at 0 to emUnsupported at 5.
 */
#pragma warning disable 1591

namespace ZTVXSuite
{
    using System;
    using System.Runtime.InteropServices;

    [Guid("21D15E9F-01FA-4549-82FA-40AD611FC83A")]
    public enum ztvEncryptionMethod
    {
        emNone,
        emAES2_128,
        emAES2_192,
        emAES2_256,
        emZIP_v2,
        emUnsupported
    }
}
