using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace MicroStationDGN
{
	// Interface IModalDialogEvents: told of each modal dialog the application opens and closes
	[TypeLibType(4288), Guid("4D8BD816-0903-43E5-BA9D-43EA3604AE04")]
	[ComImport]
	public interface IModalDialogEvents
	{

		//	Method OnDialogOpened: the handler may answer the dialog through DialogResult
		[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743808)]
		void OnDialogOpened([In, MarshalAs(UnmanagedType.BStr)] string DialogBoxName,
			[In, Out] ref MsdDialogBoxResult DialogResult);

		//	Method OnDialogClosed 
		[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743809)]
		void OnDialogClosed([In, MarshalAs(UnmanagedType.BStr)] string DialogBoxName,
			[In] MsdDialogBoxResult DialogResult);
	}
}
