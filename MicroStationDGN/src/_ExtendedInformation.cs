/*
 * Declares, as a COM-imported interface, five read-write properties for an attachment's mode,
 * selection, path saving, logical name and description. The runtime supplies every call from the
 * Guid and member layout, with no managed bodies. No InterfaceType is given, so the interface is
 * treated as dual and members map to vtable slots in declaration order. Members and accessors must
 * therefore keep their order.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace MicroStationDGN
{
	// Generated from IDL definition of interface _ExtendedInformation
	[TypeLibType(4288), Guid("D7D80FC6-7AA4-464A-BC78-0DD76372AFD4")]
	[ComImport]
    public interface _ExtendedInformation
	{

		//	Property AttachMode 
	    [DispId(1610743808)]
	    MsdAttachMode AttachMode
		
	
		{
			// The getter and setter share the property's DispId; a late-bound caller tells them
			// apart by invocation kind (get or put).
			[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743808)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743808)]
			[param: In] set;
		}

		//	Property IsSelected 
	    [DispId(1610743810)]
	    bool IsSelected
		
	
		{
			[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743810)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743810)]
			[param: In] set;
		}

		//	Property SaveFullPath 
	    [DispId(1610743812)]
	    bool SaveFullPath
		
	
		{
			[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743812)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743812)]
			[param: In] set;
		}

		//	Property LogicalName 
	    [DispId(1610743814)]
	    string LogicalName
		
	
		{
			// The getter's BSTR result is turned into a managed string by the interop marshaler.
			[DispId(1610743814)][MethodImpl(MethodImplOptions.InternalCall)]
			[return: MarshalAs(UnmanagedType.BStr)]get;
			// A managed string assigned here crosses to COM as a BSTR.
			[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743814)]
			[param: In, MarshalAs(UnmanagedType.BStr)] set;
		}

		//	Property Description 
	    [DispId(1610743816)]
	    string Description
		
	
		{
			[DispId(1610743816)][MethodImpl(MethodImplOptions.InternalCall)]
			[return: MarshalAs(UnmanagedType.BStr)]get;
			[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743816)]
			[param: In, MarshalAs(UnmanagedType.BStr)] set;
		}

	}
}
