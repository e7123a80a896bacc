/*
 * Declares the COM block interface, an enumerable entity collection indexed through its default
 * Item member.
 */
using System;
using System.Collections;
using System.Reflection;
using System.Runtime.InteropServices;

namespace Autodesk.AutoCAD.Interop.Common
{
	[Guid("1D412641-4152-4629-A1AB-1F17F9C395AB")]
	[TypeIdentifier]
	[DefaultMember("Item")]
	[ComImport]
	public interface IAcadBlock : IAcadObject, IEnumerable
	{
		/// <summary>
		/// DispId 0 makes Item the COM default; Index travels as a VARIANT.
		/// </summary>
		[return: MarshalAs(UnmanagedType.Interface)]
		[DispId(0)]
		AcadEntity Item([In][MarshalAs(UnmanagedType.Struct)] object Index);
	}
}
