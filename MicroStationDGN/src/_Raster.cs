/*
 * Declares the dual COM interface through which .NET code drives a raster attachment; the runtime
 * wraps the native object, and a cast to this type succeeds only if that object answers
 * QueryInterface for the Guid below. No member has a body, so every call crosses into the native
 * object. The order of declarations sets the vtable slot each call uses, so members must not be
 * reordered, while late-bound IDispatch callers reach the same members by their DispId.
 */
namespace MicroStationDGN
{
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;


    [ComImport]
    [Guid("480AE1AA-4219-4A4A-BA3B-695B7F35FCAD")]
    [TypeLibType(4288)]
    public interface _Raster
    {
        [DispId(1610743808)]
        int ID
        {
            [MethodImpl(MethodImplOptions.InternalCall), DispId(1610743808)]
            get;
        }

        /// <summary>
        /// The default reference system is a compile-time constant copied into each calling site,
        /// so changing it here reaches callers only after they are rebuilt.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610743815)]
        void SetClipBoundary([In, MarshalAs(UnmanagedType.Interface)] _Element Element, [In] MsdReferenceSystem System = MsdReferenceSystem.msdReferenceSystemDgn);
        
        [DispId(1610743816)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void RemoveClipBoundary();
        
        [DispId(1610743817)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Close();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610743818)]
        void Reload();
        
        [DispId(1610743819)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Reopen();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610743820)]
        void Save();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610743821)]
        void SaveAs([In, MarshalAs(UnmanagedType.BStr)] string FileName, [In, Optional, MarshalAs(UnmanagedType.Struct)] object NewFormatSpecifier, [In, Optional, MarshalAs(UnmanagedType.Struct)] object NewColorModeSpecifier, [In, Optional, MarshalAs(UnmanagedType.Struct)] object NewCompressionModeSpecifier, [In, Optional, MarshalAs(UnmanagedType.Struct)] object NewBlockTypeSpecifier, [In] byte CompressionLevel = 0, [In] int MaxNumberOfColors = 0, [In] int NewSizeInX = -1, [In] int NewSizeInY = -1, [In] bool ResampleImage = true, [In] MsdGeoReferenceSisterFileType SisterFileType = MsdGeoReferenceSisterFileType.msdGeoReferenceSisterFileTypeNone);
        
        [DispId(1610743823)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SetAttachName([In, MarshalAs(UnmanagedType.BStr)] string NewAttachName);
    }
}
