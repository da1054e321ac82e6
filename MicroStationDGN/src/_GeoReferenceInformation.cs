/*
 * Declares the COM-imported georeference interface for an origin, an extent, a rotation, an
 * affinity, a scanning resolution and two GeoTIFF codes. Point values use explicit get_/set_
 * method pairs marked SpecialName instead of C# properties, because each setter takes its Point3d
 * or Point2d by reference. Each pair shares one DispId. Scalar values are ordinary properties.
 * Declaration order fixes the vtable slots, so entries must not be reordered.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace MicroStationDGN
{
	// Generated from IDL definition of interface _GeoReferenceInformation
	[TypeLibType(4288), Guid("BA8E3BA9-D80E-4EE1-9163-9EDF3D3ED11C")]
	[ComImport]
    public interface _GeoReferenceInformation
	{

		//	Method get_Origin 
		[MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(1610743808)]
		Point3d get_Origin();

		//	Method set_Origin 
		[MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(1610743808)]
		void set_Origin([In] ref Point3d Point3d);

		//	Method get_Extent 
		[MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(1610743810)]
		Point2d get_Extent();

		//	Method set_Extent 
		[MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(1610743810)]
		void set_Extent([In] ref Point2d Point2d);

		//	Property RotationAboutZ 
	    [DispId(1610743812)]
	    double RotationAboutZ
		
	
		{
			// Rotation is a plain double read and written through one DispId; the interface itself
			// applies no range.
			[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743812)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743812)]
			[param: In] set;
		}

		//	Property Affinity 
	    [DispId(1610743814)]
	    double Affinity
		
	
		{
			// Affinity follows the same double get/put pattern as RotationAboutZ, under its own
			// DispId.
			[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743814)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743814)]
			[param: In] set;
		}

		//	Method get_ScanningResolution 
		[MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(1610743816)]
		Point2d get_ScanningResolution();

		//	Method set_ScanningResolution 
		[MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(1610743816)]
		void set_ScanningResolution([In] ref Point2d Point2d);

		//	Property GeotiffProjectionCS 
	    [DispId(1610743818)]
	    int GeotiffProjectionCS
		
	
		{
			// GeotiffProjectionCS is passed as a bare int code, with no enum or validation on the
			// managed side.
			[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743818)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743818)]
			[param: In] set;
		}

		//	Property GeotiffPCSLinearUnit 
	    [DispId(1610743820)]
	    int GeotiffPCSLinearUnit
		
	
		{
			// GeotiffPCSLinearUnit is also a raw int code, stored and returned as given.
			[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743820)]
			get;
			[MethodImpl(MethodImplOptions.InternalCall), DispId(1610743820)]
			[param: In] set;
		}
	}
}
