/*
 * Declares the ztvScanOptions COM enum: soScanDir is 0 and soScanDrvs is 1.
 */
#pragma warning disable 1591

namespace ZTVXSuite
{
    using System;
    using System.Runtime.InteropServices;

    [Guid("24F41246-B721-4D53-9A93-E433513499F8")]
    public enum ztvScanOptions
    {
        soScanDir,
        soScanDrvs
    }
}
