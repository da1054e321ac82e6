using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace MicroStationDGN
{
	// Interface DesignFile: an open drawing with its levels and line styles
	[TypeLibType(4288), Guid("4B924184-C7EC-4038-A70F-2028D88AF2C0")]
	[ComImport]
	public interface DesignFile
	{

		//	Property Levels 
		[DispId(1610743808)]
		Levels Levels
		{
			[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743808)]
			[return: MarshalAs(UnmanagedType.Interface)] get;
		}

		//	Method LineStyles: the line style of that name
		[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743809)]
		[return: MarshalAs(UnmanagedType.Interface)]
		LineStyle LineStyles([In, MarshalAs(UnmanagedType.BStr)] string Name);

		//	Method AddNewLevel 
		[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743810)]
		[return: MarshalAs(UnmanagedType.Interface)]
		Level AddNewLevel([In, MarshalAs(UnmanagedType.BStr)] string LevelName);

		//	Method DeleteLevel 
		[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743811)]
		void DeleteLevel([In, MarshalAs(UnmanagedType.Interface)] Level Level);

		//	Method Save 
		[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743812)]
		void Save();

		//	Method Close 
		[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743813)]
		void Close();
	}
}
