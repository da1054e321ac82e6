/*
 * Exposes a raster bitmap through COM: Extent returns a Point2d, the get_Pixel and set_Pixel pair
 * reads and writes one int pixel value at an X and Y position, and ExportRaster writes the bitmap
 * out under a file name.
 */
namespace MicroStationDGN
{
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;

    [ComImport]
    [Guid("014A89CC-EC97-45AB-B02C-FDE41D1B2E19")]
    [TypeLibType(4288)]
    public interface _RasterBitmap
    {
        [DispId(1610743808)]
        Point2d Extent
        {
            [MethodImpl(MethodImplOptions.InternalCall), DispId(1610743808)]
            get;
        }

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610743809)]
        [SpecialName]
        int get_Pixel([In] int X, [In] int Y);
        
        /// <summary>
        /// Shares its DispId with get_Pixel, so late-bound callers see one indexed property; the
        /// value is passed by reference in both directions.
        /// </summary>
        [DispId(1610743809)]
        [SpecialName]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void set_Pixel([In] int X, [In] int Y, [In, Out] ref int pVal);
        
        /// <summary>
        /// The four specifier objects marshal as VARIANTs and, unlike those in SaveAs, must be
        /// supplied; the trailing defaults are fixed into callers at compile time.
        /// </summary>
        [DispId(1610743811)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void ExportRaster([In, MarshalAs(UnmanagedType.BStr)] string FullName, [In, MarshalAs(UnmanagedType.Struct)] object NewFormatSpecifier, [In, MarshalAs(UnmanagedType.Struct)] object NewColorModeSpecifier, [In, MarshalAs(UnmanagedType.Struct)] object NewCompressionModeSpecifier, [In, MarshalAs(UnmanagedType.Struct)] object NewBlockTypeSpecifier, [In] byte CompressionLevel = 0, [In] int MaxNumberOfColors = 0, [In] bool InvertColors = false, [In] double Gamma = 1.0);
    }
}
