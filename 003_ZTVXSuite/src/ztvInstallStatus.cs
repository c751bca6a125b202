/*
 * Declares ztvInstallStatus; raDesignMode starts the count at -3, so raCancel is -2,
 * raOnAssociation -1, raOk 0 and raNoneRequired 1.
 */
#pragma warning disable 1591

using System;
using System.Runtime.InteropServices;

namespace ZTVXSuite
{
    [Guid("01700770-2468-4061-B7AA-6D74D468C3C6")]
    public enum ztvInstallStatus
    {
        raDesignMode = -3,
        raCancel,
        raOnAssociation,
        raOk,
        raNoneRequired
    }
}
