/*
 * Presents raster block types as a COM collection that foreach can walk, with a Count and a check
 * of whether a given MsdRasterBlockType is supported.
 */
namespace MicroStationDGN
{
    using System;
    using System.Runtime.InteropServices;
    using System.Collections;
    using System.Runtime.CompilerServices;

    [ComImport]
    [Guid("50EF83AA-032F-41EF-86DF-41535B385DC8")]
    [TypeLibType(4288)]
    public interface _RasterBlockTypes : IEnumerable
    {
        /// <summary>
        /// DispId -4 is the standard new-enum member; the custom marshaler turns the returned
        /// IEnumVARIANT into an IEnumerator, and new hides IEnumerable.GetEnumerator so that this
        /// COM slot is the one called.
        /// </summary>
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        [TypeLibFunc(1088)]
        [DispId(-4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        new IEnumerator GetEnumerator();
        
        [DispId(1610743810)]
        int Count
        {
            [MethodImpl(MethodImplOptions.InternalCall), DispId(1610743810)]
            get;
        }

        [DispId(1610743811)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool IsRasterBlockTypeSupported([In] MsdRasterBlockType Type);
    }

}
