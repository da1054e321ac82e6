/*
 * Holds a raster's clip masks as a COM collection: it can be enumerated and counted, emptied with
 * Clear, added to from an _Element and removed by a descriptor, with each change returning a bool.
 */
namespace MicroStationDGN
{
    using System;
    using System.Runtime.InteropServices;
    using System.Collections;
    using System.Runtime.CompilerServices;

    [ComImport]
    [Guid("304F3BEC-7E24-48FC-BFF2-64EBD4234387")]
    [TypeLibType(4288)]
    public interface _RasterClipMasks : IEnumerable
    {
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc(1088)]
        [DispId(-4)]
        new IEnumerator GetEnumerator();

        [DispId(1610743810)]
        int Count
        {
            [MethodImpl(MethodImplOptions.InternalCall), DispId(1610743810)]
            get;
        }

        [DispId(1610743811)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool Clear();
       
        /// <summary>
        /// Leaving out ReferenceSystem passes msdReferenceSystemDgn, a value fixed into each call
        /// site when that site is compiled.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610743812)]
        bool Add([In, MarshalAs(UnmanagedType.Interface)] _Element Element, [In] MsdReferenceSystem ReferenceSystem = MsdReferenceSystem.msdReferenceSystemDgn);

        /// <summary>
        /// The descriptor is marshaled as a VARIANT, so its .NET type is not checked at compile
        /// time.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610743813)]
        bool Remove([In, MarshalAs(UnmanagedType.Struct)] object ClipMaskDescriptor);
    }
}
