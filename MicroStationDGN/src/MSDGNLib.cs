/*
 * Declares the coclass interfaces, value structs and enums that the COM interfaces in the other
 * files take as parameters and return. Each coclass interface adds no members of its own and
 * inherits the interface named with a leading underscore. A returned Font or Level therefore
 * exposes exactly that interface's members.
 */
namespace MicroStationDGN{
	#pragma warning disable 1591
}
namespace MicroStationDGN
{
	using System;
	using System.Runtime.InteropServices;

	// Coclass interfaces: each joins the interface whose name it takes without the underscore.
	[TypeLibType(4160), Guid("63B00D42-BBCB-4801-973B-0503E4E09DF3")]
	[ComImport]
	public interface Font : _Font
	{
	}

	[TypeLibType(4160), Guid("2AC381E1-61A6-48D2-990A-0BF05A8189BA")]
	[ComImport]
	public interface InterpolationCurve : _InterpolationCurve
	{
	}

	/// <summary>
	/// _Levels.Find and the _Levels indexer return this type, and Find also takes one back as
	/// PreviouslyFoundLevel.
	/// </summary>
	[TypeLibType(4160), Guid("7DCA6E84-7759-48F3-8645-DC0075DFC865")]
	[ComImport]
	public interface Level : _Level
	{
	}

	[TypeLibType(4160), Guid("DE58BD71-FC4B-4542-BC0C-2AC59FD865E0")]
	[ComImport]
	public interface Levels : _Levels
	{
	}

	public struct Point2d
	{
	}

	public struct Point3d
	{
	}

	public struct Segment3d
	{
	}

	public struct AssociationPoint
	{
	}

	public enum MsdAttachMode
	{
	}

	public enum MsdDrawingMode
	{
		/// <summary>
		/// As the first member with no initializer this has value 0, and the Draw methods use it as
		/// their default DrawMode.
		/// </summary>
		msdDrawingModeNormal
	}

	public enum MsdFontType
	{
	}

	public enum MsdDisplayPathType
	{
	}

	public enum MsdViewMask
	{
		msdViewMaskAllViews
	}

	public enum MsdDisplayPathDrawingPurpose
	{
		msdDisplayPathDrawingPurposeNotSpecified
	}

	public enum MsdReferenceSystem
	{
		msdReferenceSystemDgn
	}

	public enum MsdGeoReferenceSisterFileType
	{
		msdGeoReferenceSisterFileTypeNone
	}

	public enum MsdRasterBlockType
	{
	}

	public enum MsdDialogBoxResult
	{
		msdDialogBoxResultYes
	}
}
