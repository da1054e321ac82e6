using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace MicroStationDGN
{
	// Interface ModelReference: a model of a design file and its elements
	[TypeLibType(4288), Guid("C4796C21-D47F-4783-8D91-03FCE8700BA7")]
	[ComImport]
	public interface ModelReference
	{

		//	Method Scan 
		[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743808)]
		[return: MarshalAs(UnmanagedType.Interface)]
		ElementEnumerator Scan([In, MarshalAs(UnmanagedType.Interface)] ElementScanCriteria Criteria);

		//	Method RemoveElement 
		[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743809)]
		void RemoveElement([In, MarshalAs(UnmanagedType.Interface)] _Element Element);
	}
}
