using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace MicroStationDGN
{
	// Generated from IDL definition of interface _Font
	[TypeLibType(4288), Guid("AA62D673-391F-4959-B26B-BBA1434970B4")]
	[ComImport]
    public interface _Font
	{

		//	Method _GetFontData 
		[DispId(1610743808), TypeLibFunc(64)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void _GetFontData([In, Out] ref int pVal, [In] int Size);
	}
}
