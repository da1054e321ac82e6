/*
 * Declares the COM view of one model element: its level, color, line style and weight, each
 * readable and writable, plus Rewrite. Calls have no managed body and go to the COM object by
 * DispId; in the stub, setters change only memory until Rewrite saves the whole design file.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace MicroStationDGN
{
	// Interface _Element: the attributes of one element of a model
	[TypeLibType(4288), Guid("6F5561F8-7A1C-4EEA-969D-962D4AA26B5A")]
	[ComImport]
	public interface _Element
	{

		//	Property Level 
		[DispId(1610743808)]
		Level Level
		{
			// Getter and setter share one DispId; COM tells them apart by property-get versus
			// property-put.
			[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743808)]
			[return: MarshalAs(UnmanagedType.Interface)] get;
			// Saving writes the level's name, and reopening looks that name up among the file's
			// level records.
			[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743808)]
			[param: In, MarshalAs(UnmanagedType.Interface)] set;
		}

		//	Property Color 
		[DispId(1610743810)]
		int Color
		{
			[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743810)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743810)]
			[param: In] set;
		}

		//	Property LineStyle 
		[DispId(1610743812)]
		LineStyle LineStyle
		{
			[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743812)]
			[return: MarshalAs(UnmanagedType.Interface)] get;
			// Saving stores only the style's Name; reopening builds a new style object from it.
			[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743812)]
			[param: In, MarshalAs(UnmanagedType.Interface)] set;
		}

		//	Property LineWeight 
		[DispId(1610743814)]
		int LineWeight
		{
			[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743814)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743814)]
			[param: In] set;
		}

		//	Method Rewrite: writes the element's changes to its file
		[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743816)]
		void Rewrite();
	}
}
