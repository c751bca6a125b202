/*
 * Declares ztvHeaderType with the values 0, 1, 2, 4, 8 and 16, listed out of value order.
 */
#pragma warning disable 1591

using System;
using System.Runtime.InteropServices;

namespace ZTVXSuite
{
    [Guid("43D8C97A-D8A2-4086-A7C2-6C6189A26FDA")]
    public enum ztvHeaderType
    {
        htLocal,
        htCentral,
        htEnding,
        /// <summary>
        /// Enum.GetValues returns the members sorted by value, so htNone (16) comes after
        /// htEnding64 (8).
        /// </summary>
        htNone = 16,
        htLocator = 4,
        htEnding64 = 8
    }
}
