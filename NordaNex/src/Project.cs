namespace NordaNex
{
	using System.Runtime.InteropServices;

	/// <summary>
	/// The coclass interfaces: each carries its default interface's GUID, and "new" on it creates
	/// the class named in CoClass.
	/// </summary>
	[ComImport]
	[Guid("A0587CD0-753F-47F2-AB36-65208EBCB477")]
	[CoClass(typeof(ProjectClass))]
	public interface Project : IProject3
	{
	}

	[ComImport]
	[Guid("F94E85A8-DAC5-4402-A2F7-7DDFA73DE5BC")]
	[CoClass(typeof(ImpFileClass))]
	public interface ImpFile : IImpFile2
	{
	}

	[ComImport]
	[Guid("5E090B30-48FD-11D3-A6FC-00104B2947FB")]
	[CoClass(typeof(ViewerClass))]
	public interface Viewer : IViewer, _IViewerEvents_Event
	{
	}

	/// <summary>
	/// Extends IBuilder4, the only builder interface that declares BuildFromPowerPoint.
	/// </summary>
	[ComImport]
	[Guid("4F381A33-3310-495C-8135-CDFB5BAA0BDC")]
	[CoClass(typeof(BuilderClass))]
	public interface Builder : IBuilder4, _IBuilderEvents_Event
	{
	}
}
