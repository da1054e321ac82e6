/*
 * Declares the COM collection interface for levels, which callers can enumerate with foreach,
 * count, index, or search with Find. GetEnumerator uses DispId -4, the standard COM id for a new
 * enumerator. Its custom marshaler turns the returned IEnumVARIANT into a .NET IEnumerator.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Collections;

namespace MicroStationDGN
{
	// Generated from IDL definition of interface _Levels
	[TypeLibType(4288), Guid("A110FAE4-1C68-11D5-A919-00508B4D8FED")]
	[ComImport]
    public interface _Levels: IEnumerable
	{
		
		//	Method GetEnumerator 
		[DispId(-4), TypeLibFunc(1088)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return : MarshalAs(UnmanagedType.CustomMarshaler, 
			MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		new IEnumerator GetEnumerator();

		//	Method Refresh 
		[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743811), TypeLibFunc(64)]
		void Refresh();

		//	Method Rewrite 
		[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743815)]
		void Rewrite();

		//	Property Count 
		[DispId(1610743816)]
		int Count
		{
			// Count is read-only and cannot be set through this interface.
			[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743816)]
			get;
		}

		//	Property Item: the default member, by name or by 1-based index
		[DispId(0)]
		Level this[[In, MarshalAs(UnmanagedType.Struct)] object Index]
		{
			// The index crosses as a VARIANT (UnmanagedType.Struct), so this one indexer accepts
			// either a string or an int. DispId 0 is what makes it the default member.
			[MethodImpl(MethodImplOptions.InternalCall), DispId(0)]
			[return: MarshalAs(UnmanagedType.Interface)] get;
		}

		//	Method Find 
		[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743817)]
		[return: MarshalAs(UnmanagedType.Interface)]
		Level Find([In, MarshalAs(UnmanagedType.BStr)] string Name,
			[In, Optional, MarshalAs(UnmanagedType.Interface)] Level PreviouslyFoundLevel);
	}
}
