using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace MicroStationDGN
{
	// Generated from IDL definition of interface _InterpolationCurve
	[TypeLibType(4288), Guid("D47C8B4B-075B-4701-BD43-FAA6E780EB41")]
	[ComImport]
    public interface _InterpolationCurve
	{

		//	Method _GetCurveData 
		[DispId(1610743808), TypeLibFunc(65)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void _GetCurveData([In, Out] ref int pVal, [In] int Size);

		//	Method get_FitPoint 
		[MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(1610743818)]
		Point3d get_FitPoint([In] int Index);

		//	Method set_FitPoint 
		[MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(1610743818)]
		void set_FitPoint([In] int Index, [In, Out] ref Point3d Point3d);

		//	Method GetFitPoints 
		[DispId(1610743820)]
		[return: MarshalAs(UnmanagedType.SafeArray, SafeArraySubType=VarEnum.VT_RECORD, 
			SafeArrayUserDefinedSubType=typeof(Point3d))]
		[MethodImpl(MethodImplOptions.InternalCall)]
		System.Array GetFitPoints();

		//	Method SetFitPoints 
		[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743821)]
		void SetFitPoints([In, Out, MarshalAs(UnmanagedType.SafeArray, 
			SafeArraySubType=VarEnum.VT_RECORD, SafeArrayUserDefinedSubType=typeof(Point3d))] 
			ref System.Array FitPoints);

		//	Method get_StartTangent 
		[MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(1610743822)]
		Point3d get_StartTangent();

		//	Method set_StartTangent 
		[MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(1610743822)]
		void set_StartTangent([In, Out] ref Point3d Point3d);

		//	Method get_EndTangent 
		[MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(1610743824)]
		Point3d get_EndTangent();

		//	Method set_EndTangent 
		[MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(1610743824)]
		void set_EndTangent([In, Out] ref Point3d Point3d);

		//	Method GetParameters 
		[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743826)]
		System.Array GetParameters();

		//	Method Copy 
		[DispId(1610743827)]
		[return: MarshalAs(UnmanagedType.Interface)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		InterpolationCurve Copy();
	}
}
