/*
 * Describes one raster file format through COM: an int ID, a display string, a DefaultExtension
 * and an Extensions string, and flags telling whether it is an export or an import format.
 */
namespace MicroStationDGN
{
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;

    [ComImport]
    [Guid("2960DA3B-E295-4708-8EF8-AA19CF0ADEBA")]
    [TypeLibType(4288)]
    public interface _RasterFormat
    {
        [DispId(1610743808)]
        int ID
        {
            [MethodImpl(MethodImplOptions.InternalCall), DispId(1610743808)]
            get;
        }

        [DispId(1610743810)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string ToString();
        
        /// <summary>
        /// Both extension properties are BSTRs converted to managed strings, and each read makes a
        /// new call into the native object.
        /// </summary>
        [DispId(1610743811)]
        string DefaultExtension
        {
            [DispId(1610743811), MethodImpl(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
        }

        [DispId(1610743812)]
        string Extensions
        {
            [MethodImpl(MethodImplOptions.InternalCall)]
            [DispId(1610743812)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
        }
       
        /// <summary>
        /// Export and import are separate flags, so a format may report either, both or neither.
        /// </summary>
        [DispId(1610743813)]
        bool IsExportFormat
        {
            [MethodImpl(MethodImplOptions.InternalCall), DispId(1610743813)]
            get;
        }

        [DispId(1610743814)]
        bool IsImportFormat
        {
            [MethodImpl(MethodImplOptions.InternalCall), DispId(1610743814)]
            get;
        }
    }
}
