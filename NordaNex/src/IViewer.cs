/*
 * Declares a COM dual interface for page navigation, zoom, orientation and device settings on a
 * native viewer object. Every call passes straight to that object, by vtable order or by DispId.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace NordaNex
{
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
	[Guid("5E090B30-48FD-11D3-A6FC-00104B2947FB")]
	[ComImport]
	public interface IViewer
	{
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(3)]
		void ToggleZoom();

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(4)]
		void NextPage();

		[DispId(5)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void PrevPage();

		[DispId(7)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void ShowInfoTray();

		/// <summary>
		/// Both arguments are plain ints, passed by value to the native side.
		/// </summary>
		[DispId(8)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void GetPageImage([In] int pageno, [In] int dcref);

		/// <summary>
		/// Depth is a short while width and height are ints, and the declared types have to match
		/// the native signature exactly.
		/// </summary>
		[DispId(9)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void ChangeDeviceSettings([In] int width, [In] int height, [In] short depth);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(10)]
		void Landscape();

		[DispId(11)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void Portrait();

		[DispId(16)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void ResetViewer();
	}
}
