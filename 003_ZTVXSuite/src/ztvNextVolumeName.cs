/*
 * Declares the ztvNextVolumeName COM enum: nvChangeFilename is 0 and nvChangeExt is 1.
 */
#pragma warning disable 1591

namespace ZTVXSuite
{
    using System;
    using System.Runtime.InteropServices;

    [Guid("17B8A365-286B-4256-9A01-A1ECA215E541")]
    public enum ztvNextVolumeName
    {
        nvChangeFilename,
        nvChangeExt
    }
}
