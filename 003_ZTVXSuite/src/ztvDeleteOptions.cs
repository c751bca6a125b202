/*
 * Declares the ztvDeleteOptions COM enum: doFinal is 0, the value of an unset field, and
 * doAllowUndo is 1.
 */
#pragma warning disable 1591

namespace ZTVXSuite
{
    using System;
    using System.Runtime.InteropServices;

    [Guid("55B7D5D7-45C6-4C3D-B37F-0329522BFDEC")]
    public enum ztvDeleteOptions
    {
        doFinal,
        doAllowUndo
    }
}
