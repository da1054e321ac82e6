/*
 * Wraps one raster color mode as a COM object with an int ID and a string form from ToString.
 */
namespace MicroStationDGN
{
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;

    [ComImport]
    [Guid("874DE3FF-C3DC-436E-ABF8-FAE12CD0EFA5")]
    [TypeLibType(4288)]
    public interface _RasterColorMode
    {
        [DispId(1610743808)]
        int ID
        {
            [MethodImpl(MethodImplOptions.InternalCall), DispId(1610743808)]
            get;
        }

        /// <summary>
        /// This method is bound only through a _RasterColorMode reference; a call through an object
        /// reference does not reach it.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610743810)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string ToString();
    }

}
