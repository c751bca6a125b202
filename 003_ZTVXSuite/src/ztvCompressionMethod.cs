/*
 * Declares ztvCompressionMethod, a two-value COM enum in which cmInMemory is 0 and cmTempFile is
 * 1.
 */
#pragma warning disable 1591

namespace ZTVXSuite
{
    using System;
    using System.Runtime.InteropServices;

    [Guid("4565D42B-A6FE-45F4-9580-27FE21F71102")]
    public enum ztvCompressionMethod
    {
        cmInMemory,
        cmTempFile
    }
}
