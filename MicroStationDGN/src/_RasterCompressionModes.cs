/*
 * Lists raster compression modes as a COM collection that exposes Count and an enumerator for
 * foreach.
 */
namespace MicroStationDGN
{
    using System;
    using System.Runtime.InteropServices;
    using System.Collections;
    using System.Runtime.CompilerServices;

    [ComImport]
    [Guid("DE6AF13B-B09C-451A-AC06-58DBB658127F")]
    [TypeLibType(4288)]
    public interface _RasterCompressionModes : IEnumerable
    {
        /// <summary>
        /// DispId -4 is the new-enum dispatch ID that late-bound clients look for; the marshaler
        /// wraps its IEnumVARIANT result as an IEnumerator.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(-4)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        [TypeLibFunc(1088)]
        new IEnumerator GetEnumerator();
        
        [DispId(1610743810)]
        int Count
        {
            [MethodImpl(MethodImplOptions.InternalCall), DispId(1610743810)]
            get;
        }
    }
}
