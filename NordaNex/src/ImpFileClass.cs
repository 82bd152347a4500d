/*
 * Stands for a creatable native COM class, so constructing it with new asks COM to create the
 * object by the class Guid. Every member is extern and forwards to that native object. Its public
 * methods serve calls made on the class itself and on any interface they implement implicitly. The
 * explicitly implemented IImpFile members are reached only through an IImpFile reference, and that
 * interface is the only way to read the book and device properties.
 */
using System;
using System.ComponentModel;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace NordaNex
{
	/// <summary>
	/// FCanCreate marks the class as creatable in the type library, and the Guid here is the CLSID
	/// used for creation. ClassInterfaceType.None keeps a class interface from being generated, so
	/// callers go through the listed interfaces.
	/// </summary>
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	[Guid("2212BBAF-F0E7-4D69-96BE-AC32CF00B516")]
	[ClassInterface(ClassInterfaceType.None)]
	[ComImport]
	public class ImpFileClass : IImpFile2, ImpFile, IImpFile
	{
		[DispId(1610743808)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern void OnStartPage([MarshalAs(UnmanagedType.IUnknown), In] object piUnk);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610743809)]
		public virtual extern void OnEndPage();

		/// <summary>
		/// The file name crosses as a BSTR. Nothing here requires Initialize to be called before
		/// the property reads below.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1)]
		public virtual extern void Initialize([MarshalAs(UnmanagedType.BStr), In] string filename);

		/// <summary>
		/// These explicit copies send IImpFile calls to that interface's own slots instead of the
		/// public members above.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		extern void IImpFile.OnStartPage([MarshalAs(UnmanagedType.IUnknown), In] object piUnk);

		[MethodImpl(MethodImplOptions.InternalCall)]
		extern void IImpFile.OnEndPage();

		[MethodImpl(MethodImplOptions.InternalCall)]
		extern void IImpFile.Initialize([MarshalAs(UnmanagedType.BStr), In] string filename);

		/// <summary>
		/// All properties here are get-only, so nothing in this class writes them.
		/// </summary>
		extern int IImpFile.BookInfoVersion
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			get;
		}

		extern int IImpFile.BookVersion
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			get;
		}

		extern int IImpFile.CompressionType
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			get;
		}

		extern int IImpFile.EncryptionType
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			get;
		}

		extern int IImpFile.SmallZoom
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			get;
		}

		extern int IImpFile.LargeZoom
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			get;
		}

		extern int IImpFile.InitialContent
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			get;
		}

		extern int IImpFile.DeviceModel
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			get;
		}

		extern int IImpFile.DeviceWidth
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			get;
		}

		extern int IImpFile.DeviceHeight
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			get;
		}

		extern int IImpFile.DeviceDepth
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			get;
		}

		/// <summary>
		/// The string properties return BSTRs, which the marshaler converts to managed strings and
		/// frees.
		/// </summary>
		extern string IImpFile.BookID
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[return: MarshalAs(UnmanagedType.BStr)]
			get;
		}

		extern string IImpFile.Category
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[return: MarshalAs(UnmanagedType.BStr)]
			get;
		}

		extern string IImpFile.SubCategory
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[return: MarshalAs(UnmanagedType.BStr)]
			get;
		}

		extern string IImpFile.Title
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[return: MarshalAs(UnmanagedType.BStr)]
			get;
		}

		extern string IImpFile.Author
		{
			[MethodImpl(MethodImplOptions.InternalCall)]
			[return: MarshalAs(UnmanagedType.BStr)]
			get;
		}
	}
}
