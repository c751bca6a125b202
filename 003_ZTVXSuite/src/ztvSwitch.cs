/*
 * Declares the ztvSwitch COM enum: swAdd 0, swRefresh 1, swMove 2, swDelete 3 and swRead 4.
 */
#pragma warning disable 1591

namespace ZTVXSuite
{
    using System;
    using System.Runtime.InteropServices;

    [Guid("B10D1505-6243-4B09-BB62-AF0190DA5FA0")]
    public enum ztvSwitch
    {
        swAdd,
        swRefresh,
        swMove,
        swDelete,
        swRead
    }
}
