/*
 * Lists raster formats as an enumerable COM collection with a Count, and answers whether a given
 * file type, color mode, compression mode and block type can be exported together.
 */
namespace MicroStationDGN
{
    using System;
    using System.Runtime.InteropServices;
    using System.Collections;
    using System.Runtime.CompilerServices;

    [ComImport]
    [Guid("0D838A6C-578D-44D5-A0C6-5CF7116D7282")]
    [TypeLibType(4288)]
    public interface _RasterFormats : IEnumerable
    {
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        [TypeLibFunc(1088)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(-4)]
        new IEnumerator GetEnumerator();

        [DispId(1610743810)]
        int Count
        {
            [MethodImpl(MethodImplOptions.InternalCall), DispId(1610743810)]
            get;
        }

        /// <summary>
        /// It is declared as a plain method marked SpecialName, so C# callers pass all four
        /// arguments to it directly.
        /// </summary>
        [DispId(1610743813)]
        [SpecialName]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool get_IsExportable([In] int FileTypeID, [In] int ColorModeID, [In] int CompressionModeID, [In] MsdRasterBlockType BlockType);
    }
}
