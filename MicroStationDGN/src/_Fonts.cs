using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Collections;

namespace MicroStationDGN
{
	// Generated from IDL definition of interface _Fonts
	[TypeLibType(4288), Guid("57578970-B32A-43AE-8AD9-BB48EBF08951")]
	[ComImport]
    public interface _Fonts: IEnumerable
	{
		
		//	Method GetEnumerator 
		[DispId(-4), TypeLibFunc(1088)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return : MarshalAs(UnmanagedType.CustomMarshaler, 
			MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		new IEnumerator GetEnumerator();

		//	Method Find 
		[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743811)]
		[return: MarshalAs(UnmanagedType.Interface)]
		Font Find([In] MsdFontType Type, [In, MarshalAs(UnmanagedType.BStr)] string NamePattern,
			[In, Optional, MarshalAs(UnmanagedType.Interface)] Font PreviouslyFoundFont);

		//	Method Refresh 
		[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743812), TypeLibFunc(64)]
		void Refresh();
	}
}
