using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace MicroStationDGN
{
	// Interface ElementEnumerator: walks the elements a scan or a fence gives
	[TypeLibType(4288), Guid("5B25D6EE-8E46-41EB-A1AB-651843A9888D")]
	[ComImport]
	public interface ElementEnumerator
	{

		//	Method MoveNext: false once no element remains
		[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743808)]
		bool MoveNext();

		//	Property Current 
		[DispId(1610743809)]
		_Element Current
		{
			[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743809)]
			[return: MarshalAs(UnmanagedType.Interface)] get;
		}
	}
}
