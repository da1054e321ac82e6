/*
 * Declares the COM-imported fence interface, whose calls go straight to the native object through
 * vtable slots in declaration order. A fence is defined from a perimeter plus a view specifier,
 * passed as a VARIANT. The perimeter travels as an in/out SafeArray of Point2d or Point3d records,
 * so the caller's array reference may come back replaced. Contents are read through an element
 * enumerator, and GetContents by default includes locked elements and does not clone clipped ones.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace MicroStationDGN
{
	// Generated from IDL definition of interface _Fence
	[TypeLibType(4288), Guid("7A54FA94-6264-4310-91A5-4900B3553B4B")]
	[ComImport]
    public interface _Fence
	{

		//	Method Undefine 
		[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743811)]
		void Undefine();

		//	Method GetContents 
		[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743812)]
		[return: MarshalAs(UnmanagedType.Interface)]
		ElementEnumerator GetContents([In, Optional, DefaultParameterValue(false)] bool CloneElementsIfClipping, 
			[In, Optional, DefaultParameterValue(true)] bool IncludeLockedElements);

		//	Method CreateElement 
		[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743813)]
		[return: MarshalAs(UnmanagedType.Interface)]
		_Element CreateElement();

		//	Method Draw 
		[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743815)]
		void Draw([In, Optional, DefaultParameterValue(MsdDrawingMode.msdDrawingModeNormal)] MsdDrawingMode 
			DrawMode);
		/// <summary>
		/// Refresh takes no arguments and, like every member, has no managed body. Its position
		/// between Draw and DefineFromViewPoints fixes its vtable slot, so moving it would shift
		/// the later calls.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743816), TypeLibFunc(64)]
		void Refresh();
		
		//	Method DefineFromViewPoints 
		[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743817)]
		void DefineFromViewPoints([In, MarshalAs(UnmanagedType.Struct)] object ViewSpecifier, 
			[In, Out, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_RECORD, 
				SafeArrayUserDefinedSubType=typeof(Point2d))] 
			ref System.Array Perimeter);

		//	Method DefineFromModelPoints 
		[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743818)]
		void DefineFromModelPoints([In, MarshalAs(UnmanagedType.Struct)] object ViewSpecifier, 
			[In, Out, MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_RECORD, 
				SafeArrayUserDefinedSubType=typeof(Point3d))] ref System.Array Perimeter);

	}
}
