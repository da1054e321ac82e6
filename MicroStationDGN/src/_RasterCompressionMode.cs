/*
 * Wraps one raster compression mode as a COM object with an int ID and a string form.
 */
namespace MicroStationDGN
{
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;

    [ComImport]
    [Guid("DFC2D2A5-13BB-4EE0-BB45-E14E75A944BA")]
    [TypeLibType(4288)]
    public interface _RasterCompressionMode
    {

        [DispId(1610743808)]
        int ID
        {
            [MethodImpl(MethodImplOptions.InternalCall), DispId(1610743808)]
            get;
        }

        /// <summary>
        /// The result comes back as a BSTR, which interop converts to a managed string.
        /// </summary>
        [DispId(1610743810)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string ToString();
    }
}
