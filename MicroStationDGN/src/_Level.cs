/*
 * Declares the COM interface for a level. Through it a caller reads and writes the level's name,
 * element color, line style and line weight, asks whether the level is in use, and reads or
 * deletes user attribute data by attribute id. Every member binds by DispId, and a property's
 * getter and setter share that id. ElementLineStyle carries the same id, 1610743824, as
 * let_ElementLineStyle, so both name one dispatch member.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace MicroStationDGN
{
	// Generated from IDL definition of interface _Level
	[TypeLibType(4288), Guid("51186D24-E7EE-11D4-A8DE-00508B4D8FED")]
	[ComImport]
    public interface _Level
	{

		//	Method _GetLevelData 
		[DispId(1610743808), TypeLibFunc(65)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void _GetLevelData([In, Out] ref int pVal, [In] int Size);

		//	Method let_ElementLineStyle 
		[MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(1610743824)]
		void let_ElementLineStyle([In, MarshalAs(UnmanagedType.Interface)] LineStyle pVal);

		//	Method let_OverrideLineStyle 
		[MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(1610743830)]
		void let_OverrideLineStyle([In, MarshalAs(UnmanagedType.Interface)] LineStyle pVal);

		//	Method GetUserAttributeData 
		
		[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743866)]
		System.Array GetUserAttributeData([In] int AttributeID);
	
		//	Method DeleteUserAttributeData 
		[DispId(1610743868)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		short DeleteUserAttributeData([In] int AttributeID, [In] short Index);

		//	Property Name 
		[DispId(1610743870)]
		string Name
		{
			// The getter hands back a managed string built from the returned BSTR.
			[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743870)]
			[return: MarshalAs(UnmanagedType.BStr)] get;
			[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743870)]
			[param: In, MarshalAs(UnmanagedType.BStr)] set;
		}

		//	Property ElementColor 
		[DispId(1610743872)]
		int ElementColor
		{
			// The color is a plain int passed through unchanged, and nothing on this side checks
			// its range.
			[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743872)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743872)]
			[param: In] set;
		}

		//	Property ElementLineStyle: let_ElementLineStyle's DispId
		[DispId(1610743824)]
		LineStyle ElementLineStyle
		{
			// The line style crosses as a COM interface pointer in both directions, the same way
			// let_ElementLineStyle passes it in.
			[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743824)]
			[return: MarshalAs(UnmanagedType.Interface)] get;
			[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743824)]
			[param: In, MarshalAs(UnmanagedType.Interface)] set;
		}

		//	Property ElementLineWeight 
		[DispId(1610743874)]
		int ElementLineWeight
		{
			// Like ElementColor, the weight is an int sent through with no range check here.
			[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743874)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743874)]
			[param: In] set;
		}

		//	Property IsInUse 
		[DispId(1610743876)]
		bool IsInUse
		{
			// IsInUse has no setter, so callers can only read it. IsInUseWithinModel below takes a
			// ModelReference argument instead.
			[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743876)]
			get;
		}

		//	Method IsInUseWithinModel 
		[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743877)]
		bool IsInUseWithinModel([In, MarshalAs(UnmanagedType.Interface)] ModelReference Model);
	}
}
