using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace MicroStationDGN
{
	// Generated from IDL definition of interface _HatchPattern
	[TypeLibType(4160), Guid("05515BE1-76C3-11D5-827F-0050DA59EDB6")]
	[ComImport]
    public interface _HatchPattern
	{

		//	Method _GetPatternData 
		[DispId(1610743808), TypeLibFunc(64)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void _GetPatternData([In, Out] ref int pVal, [In] int Size);

		//	Method let_LineStyle 
		[MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(1610743817)]
		void let_LineStyle([In, MarshalAs(UnmanagedType.Interface)] LineStyle pVal);
	}
}
