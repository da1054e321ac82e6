/*
 * Declares the COM-imported hit path interface: a chain of elements from a locate, addressed by
 * depth. Depth gives the chain length, and GetElementAt and ReplaceElementAt read or swap the
 * element at a given level. Contains checks whether an element is in the chain. Draw renders the
 * path from BeginningAtDepth, which defaults to 1. Other members expose the hit point, the cursor
 * index and, for linear elements, the closest vertex and segment. Calls go through vtable slots in
 * declaration order, so nothing may be reordered.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace MicroStationDGN
{
	// Generated from IDL definition of interface _HitPath
	[TypeLibType(4304), Guid("0F3749D0-4A7C-418D-84C5-96D23815CB1E")]
	[ComImport]
    public interface _HitPath
	{

		//	Method _GetDisplayPathData 
		[DispId(1610743808), TypeLibFunc(64)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void _GetDisplayPathData([In, Out] ref int pVal, [In] int Size);

		//	Property Type 
		[DispId(1610743809)]
		MsdDisplayPathType Type
		{
			// Only a getter is declared, so Type occupies a single vtable slot and cannot be
			// assigned from managed code.
			[DispId(1610743809), MethodImpl(MethodImplOptions.InternalCall), TypeLibFunc(64)]
			get;
		}

		//	Method ToString 
		[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743810), TypeLibFunc(64)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string ToString();

		//	Property Depth 
		[DispId(1610743813)]
		int Depth
		{
			// Depth is read-only and gives the level count that callers use as the range for
			// GetElementAt and ReplaceElementAt.
			[DispId(1610743813), TypeLibFunc(64), MethodImpl(MethodImplOptions.InternalCall)]
			get;
		}

		//	Method GetElementAt 
		[DispId(1610743814), TypeLibFunc(64), MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		_Element GetElementAt([In] int Depth);

		//	Method ReplaceElementAt 
		[DispId(1610743815), TypeLibFunc(64), MethodImpl(MethodImplOptions.InternalCall)]
		void ReplaceElementAt([In] int Depth, [In, MarshalAs(UnmanagedType.Interface)] _Element Element);

		//	Property CursorIndex 
		[DispId(1610743816)]
		int CursorIndex
		{
			// CursorIndex has a getter and a setter sharing one DispId, and the getter must stay
			// first to keep slot order.
			[DispId(1610743816), MethodImpl(MethodImplOptions.InternalCall), TypeLibFunc(64)]
			get;
			// The setter passes the index as an [In] int, so nothing is marshaled back to the
			// caller.
			[DispId(1610743816), TypeLibFunc(64), MethodImpl(MethodImplOptions.InternalCall)]
			[param: In] set;
		}

		//	Method Draw 
		[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743818), TypeLibFunc(64)]
		void Draw([In, Optional, DefaultParameterValue(MsdDrawingMode.msdDrawingModeNormal)] 
			MsdDrawingMode DrawMode,
			[In, Optional, DefaultParameterValue(MsdViewMask.msdViewMaskAllViews)] MsdViewMask 
			ViewMask,
			[In, Optional, DefaultParameterValue(1)] int BeginningAtDepth,
			[In, Optional, DefaultParameterValue(MsdDisplayPathDrawingPurpose.msdDisplayPathDrawingPurposeNotSpecified)] 
			MsdDisplayPathDrawingPurpose Purpose);

		//	Method GetKeypointAssociation 
		[DispId(1610743819), TypeLibFunc(64), MethodImpl(MethodImplOptions.InternalCall)]
		AssociationPoint GetKeypointAssociation([In] int ReferenceVertex, [In] int DistanceNumerator,
			[In] int DistanceDenominator);

		//	Method Contains 
		[DispId(1610743820), TypeLibFunc(64), MethodImpl(MethodImplOptions.InternalCall)]
		bool Contains([In, MarshalAs(UnmanagedType.Interface)] _Element Element);

		//	Method SetHighlighted 
		[DispId(1610743821), MethodImpl(MethodImplOptions.InternalCall), TypeLibFunc(64)]
		void SetHighlighted([In] bool TurnOn);

		//	Property LinearElementClosestVertexIndex 
		[DispId(1610743822)]
		int LinearElementClosestVertexIndex
		{
			// The closest vertex index is only read from COM; the interface gives no way to set
			// it.
			[DispId(1610743822), TypeLibFunc(64), MethodImpl(MethodImplOptions.InternalCall)]
			get;
		}

		//	Property LinearElementSegmentIndex 
		[DispId(1610743823)]
		int LinearElementSegmentIndex
		{
			// The segment index is also get-only, with its own slot and DispId.
			[DispId(1610743823), TypeLibFunc(64), MethodImpl(MethodImplOptions.InternalCall)]
			get;
		}

		//	Property LinearElementSegment 
		[DispId(1610743824)]
		Segment3d LinearElementSegment
		{
			// The segment comes back by value as a Segment3d struct from a get-only accessor.
			[DispId(1610743824), TypeLibFunc(64), MethodImpl(MethodImplOptions.InternalCall)]
			get;
		}

		//	Method get_HitPoint 
		[MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(1610743825), TypeLibFunc(64)]
		Point3d get_HitPoint();

		//	Method set_HitPoint 
		[MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(1610743825), TypeLibFunc(64)]
		void set_HitPoint([In] ref Point3d pVal);
	}
}
