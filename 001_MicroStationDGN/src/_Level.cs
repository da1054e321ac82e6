using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace MicroStationDGN
{
	// Generated from IDL definition of interface _Level
	[TypeLibType((short)4288), Guid("51186D24-E7EE-11D4-A8DE-00508B4D8FED")]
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
	}
}
