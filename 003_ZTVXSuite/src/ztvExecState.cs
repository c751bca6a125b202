/*
 * Declares ztvExecState, four values: esNormal 0, esMinimized 1, esMaximized 2 and esHidden 3.
 */
#pragma warning disable 1591

namespace ZTVXSuite
{
    using System;
    using System.Runtime.InteropServices;

    [Guid("D4328B1D-0323-4760-A541-4F49BE72D1D9")]
    public enum ztvExecState
    {
        esNormal,
        esMinimized,
        esMaximized,
        esHidden
    }
}
