/*
 * Wraps one raster block type as a COM object whose Type property returns an MsdRasterBlockType
 * value.
 */
namespace MicroStationDGN 
{
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;

    
    [ComImport]
    [Guid("769D0345-1F8D-4669-9C19-B6E3A8DFD58D")]
    [TypeLibType(4288)]
    public interface _RasterBlockType
    {
        [DispId(1610743808)]
        MsdRasterBlockType Type
        {
            [MethodImpl(MethodImplOptions.InternalCall), DispId(1610743808)]
            get;
        }

        /// <summary>
        /// Only calls made through a _RasterBlockType reference bind to this COM method; a call
        /// through an object reference does not reach it.
        /// </summary>
        [DispId(1610743809)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string ToString();
    }
}
