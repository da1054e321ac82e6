using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace MicroStationDGN
{
	// Coclass interface ElementScanCriteria: which elements ModelReference.Scan gives
	[TypeLibType(4288), Guid("CE4513D6-91B0-4384-8D1E-E4C843F3CAC3")]
	[ComImport, CoClass(typeof(ElementScanCriteriaClass))]
	public interface ElementScanCriteria
	{

		//	Method ExcludeAllLevels 
		[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743808)]
		void ExcludeAllLevels();

		//	Method IncludeLevel 
		[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743809)]
		void IncludeLevel([In, MarshalAs(UnmanagedType.Interface)] Level Level);
	}
}
