/*
 * Declares the ztvCharSets COM enum, ten character-set choices numbered 0 (csNumeric) through 9
 * (csWordlist) in declaration order.
 */
#pragma warning disable 1591

namespace ZTVXSuite
{
    using System;
    using System.Runtime.InteropServices;

    [Guid("33324129-2796-4EE6-A598-AE186EE29BAA")]
    public enum ztvCharSets
    {
        csNumeric,
        csAlphaUpperCase,
        csAlphaLowerCase,
        csAlphaULcase,
        csAlphaNumeric,
        csAlphaNumericU,
        csAlphaNumericL,
        csFullSet,
        csNonAlphaNumeric,
        csWordlist
    }
}
