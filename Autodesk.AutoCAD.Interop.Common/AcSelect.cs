/*
 * Enumerates the eight selection modes used by AutoCAD COM selection-set calls, numbered 0 to 7.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace Autodesk.AutoCAD.Interop.Common
{
	[TypeIdentifier("9f83c3e8-aaa3-4b0b-a256-f0df98da74bc", "Autodesk.AutoCAD.Interop.Common.AcSelect")]
	[Guid("019486A1-2E2E-43E8-9C7B-6604C8CF31EE")]
	public enum AcSelect
	{
		/// <summary>
		/// Value 0; each later member is one higher, so acSelectionSetCrossingPolygon is 7.
		/// </summary>
		acSelectionSetWindow,
		acSelectionSetCrossing,
		acSelectionSetFence,
		acSelectionSetPrevious,
		acSelectionSetLast,
		acSelectionSetAll,
		acSelectionSetWindowPolygon,
		acSelectionSetCrossingPolygon
	}
}
