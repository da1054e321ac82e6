/*
 * Edits a raster clip mask as indexed Point3d vertices through COM, with the same reads,
 * index-based edits and ReferenceSystem property as _RasterClipBoundary. Because its Guid is its
 * own, a wrapper is cast to this interface only when the native object answers for that Guid. The
 * declaration order fixes the vtable slots, so members must keep their order.
 */
namespace MicroStationDGN
{
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;

    [ComImport]
    [Guid("8C4BA9EC-D022-42F4-A00F-9B8A2452375F")]
    [TypeLibType(4288)]
    public interface _RasterClipMask
    {

        [DispId(1610743808)]
        int VerticesCount
        {
            [MethodImpl(MethodImplOptions.InternalCall), DispId(1610743808)]
            get;
        }

        /// <summary>
        /// Point is marshaled in and out by reference, so the caller's variable may hold a
        /// different value after the call.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610743809)]
        int GetClosestSegment([In, Out] ref Point3d Point);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610743810)]
        int GetClosestVertex([In, Out] ref Point3d Point);
        
        /// <summary>
        /// Vertices come back as a SAFEARRAY of Point3d records surfaced as a System.Array, which
        /// needs a cast per element.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610743811)]
        [return: MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_RECORD, SafeArrayUserDefinedSubType=typeof(Point3d))]
        Array GetVertices();
        
        [DispId(1610743812)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void InsertVertex([In] int Index, [In, Out] ref Point3d Point);

        [DispId(1610743813)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void ModifyVertex([In] int Index, [In, Out] ref Point3d Point);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610743814)]
        void RemoveVertex([In] int Index);
        
        [DispId(1610743815)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [SpecialName]
        Point3d get_Vertex([In] int Index);

        /// <summary>
        /// Pairs with get_Vertex under one DispId to form an indexed property for late-bound
        /// callers.
        /// </summary>
        [DispId(1610743815)]
        [SpecialName]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void set_Vertex([In] int Index, [In, Out] ref Point3d pVal);

        [DispId(1610743817)]
        MsdReferenceSystem ReferenceSystem
        {
            [MethodImpl(MethodImplOptions.InternalCall), DispId(1610743817)]
            get;
            // The setter's value is marked input-only, so nothing is copied back to the caller.
            [MethodImpl(MethodImplOptions.InternalCall), DispId(1610743817)]
            [param: In]
            set;
        }
    }
}
