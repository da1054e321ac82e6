/*
 * Steps through a native enumeration with Next, Skip, MoveNext and Reset called directly, because
 * the interface neither derives from IEnumerator nor has a GetEnumerator that foreach could use.
 */
namespace MicroStationDGN
{
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;

    [ComImport]
    [Guid("DDE08DED-E2ED-4937-A889-5698903179BA")]
    [TypeLibType(4288)]
    public interface _RasterEnumerator
    {
        /// <summary>
        /// pvar is an out VARIANT unmarshaled to object, so the caller's prior value is not sent
        /// in.
        /// </summary>
        [TypeLibFunc(0x40)]
        [DispId(1610743809)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        uint Next([In] uint cElements, [Out, MarshalAs(UnmanagedType.Struct)] out object pvar);
        
        [TypeLibFunc(0x40)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610743810)]
        void Skip([In] uint cElements);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610743811)]
        bool MoveNext();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610743812)]
        void Reset();

    }
}
