/*
 * Lists raster color modes as a COM collection that supports foreach and reports a Count.
 */
namespace MicroStationDGN
{
    using System;
    using System.Runtime.InteropServices;
    using System.Collections;
    using System.Runtime.CompilerServices;

    [ComImport]
    [Guid("A61A6393-AA07-414A-8480-B7AD7EB83F14")]
    [TypeLibType(4288)]
    public interface _RasterColorModes : IEnumerable
    {
        /// <summary>
        /// The custom marshaler adapts the IEnumVARIANT returned for DispId -4 to an IEnumerator;
        /// new keeps IEnumerable's version from shadowing this COM slot.
        /// </summary>
        [TypeLibFunc(1088)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        [DispId(-4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        new IEnumerator GetEnumerator();
        
        [DispId(1610743810)]
        int Count
        {
            [MethodImpl(MethodImplOptions.InternalCall), DispId(1610743810)]
            get;
        }
    }

}
