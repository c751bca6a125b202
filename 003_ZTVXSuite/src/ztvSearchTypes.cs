/*
 * Declares the ztvSearchTypes COM enum: stDecompress is 0 and stNonArchive is 1.
 */
#pragma warning disable 1591

using System;
using System.Runtime.InteropServices;

namespace ZTVXSuite
{
    [Guid("47EDC60C-1113-4C4B-964E-17DA91E3B7FE")]
    public enum ztvSearchTypes
    {
        stDecompress,
        stNonArchive
    }
}
