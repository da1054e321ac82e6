using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace MicroStationDGN
{
	// Interface LineStyle: a line style of a design file
	[TypeLibType(4288), Guid("305EA8BF-5427-46E0-B205-88E1400A2F1E")]
	[ComImport]
	public interface LineStyle
	{

		//	Property Name 
		[DispId(1610743808)]
		string Name
		{
			[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743808)]
			[return: MarshalAs(UnmanagedType.BStr)] get;
		}
	}
}
