/*
 * Declares ztvOutArcMethod: amCreateNew is 0, the default value, and amAddToArc is 1.
 */
#pragma warning disable 1591

namespace ZTVXSuite
{
    using System;
    using System.Runtime.InteropServices;

    [Guid("8044A838-2FFC-48C4-990A-FF8F82B7C963")]
    public enum ztvOutArcMethod
    {
        amCreateNew,
        amAddToArc
    }
}
