using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace MicroStationDGN
{
	// Coclass interface Application: the running application, its open design file and model
	[TypeLibType(4288), Guid("1A001DC4-15C7-4E9B-A298-0A4C2C6A7F84")]
	[ComImport, CoClass(typeof(ApplicationClass))]
	public interface Application
	{

		//	Property Visible 
		[DispId(1610743808)]
		bool Visible
		{
			[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743808)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743808)]
			[param: In] set;
		}

		//	Method OpenDesignFile: makes the file the active design file
		[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743810)]
		[return: MarshalAs(UnmanagedType.Interface)]
		DesignFile OpenDesignFile([In, MarshalAs(UnmanagedType.BStr)] string DesignFileName);

		//	Property ActiveDesignFile 
		[DispId(1610743811)]
		DesignFile ActiveDesignFile
		{
			[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743811)]
			[return: MarshalAs(UnmanagedType.Interface)] get;
		}

		//	Property ActiveModelReference 
		[DispId(1610743812)]
		ModelReference ActiveModelReference
		{
			[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743812)]
			[return: MarshalAs(UnmanagedType.Interface)] get;
		}

		//	Property ByLevelColor: the color that makes an element follow its level's
		[DispId(1610743813)]
		int ByLevelColor
		{
			[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743813)]
			get;
		}

		//	Property ByLevelLineStyle 
		[DispId(1610743814)]
		LineStyle ByLevelLineStyle
		{
			[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743814)]
			[return: MarshalAs(UnmanagedType.Interface)] get;
		}

		//	Property ByLevelLineWeight 
		[DispId(1610743815)]
		int ByLevelLineWeight
		{
			[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743815)]
			get;
		}

		//	Method Quit 
		[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743816)]
		void Quit();

		//	Method AddModalDialogEventsHandler 
		[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743817)]
		void AddModalDialogEventsHandler([In, MarshalAs(UnmanagedType.Interface)] IModalDialogEvents EventHandler);

		//	Method RemoveModalDialogEventsHandler 
		[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743818)]
		void RemoveModalDialogEventsHandler([In, MarshalAs(UnmanagedType.Interface)] IModalDialogEvents EventHandler);
	}
}
