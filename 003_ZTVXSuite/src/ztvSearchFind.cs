/*
 * Declares the ztvSearchFind COM enum: sfFirst is 0 and sfAll is 1.
 */
#pragma warning disable 1591

using System;
using System.Runtime.InteropServices;

namespace ZTVXSuite
{
    [Guid("C6186892-2C02-4005-8642-61B904E6C85A")]
    public enum ztvSearchFind
    {
        sfFirst,
        sfAll
    }
}
