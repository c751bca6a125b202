/*
 * Declares ztvOverwriteMode with two distinct values, omOverwrite 0 and omSkip 1, plus six aliases
 * of them.
 */
#pragma warning disable 1591

namespace ZTVXSuite
{
    using System;
    using System.Runtime.InteropServices;

    [Guid("DC921E32-830B-4F9D-BCCF-428BECCBC225")]
    public enum ztvOverwriteMode
    {
        omOverwrite,
        omSkip,
        /// <summary>
        /// Because aliases share values, ToString may print any one name for a value, and a switch
        /// cannot list two aliases of the same value as cases.
        /// </summary>
        zotUnConditional = omOverwrite,
        zotOverLarge = omSkip,
        ztvOmAlwaysOverwrite = omOverwrite,
        ztvOmNeverOverwrite = omSkip,
        ztvOverwriteAll = omOverwrite,
        ztvOverwriteNone = omSkip
    }
}
