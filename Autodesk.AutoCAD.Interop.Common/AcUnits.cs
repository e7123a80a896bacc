/*
 * Maps AutoCAD unit display formats to their COM integer codes, 1 through 5, plus -1.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace Autodesk.AutoCAD.Interop.Common
{
	[TypeIdentifier("9f83c3e8-aaa3-4b0b-a256-f0df98da74bc", "Autodesk.AutoCAD.Interop.Common.AcUnits")]
	[Guid("74F2B0FE-6F41-4286-8679-4AE48F791D31")]
	public enum AcUnits
	{
		/// <summary>
		/// -1 lies outside the 1 to 5 range used by the named formats.
		/// </summary>
		acDefaultUnits = -1,
		acScientific = 1,
		acDecimal = 2,
		acEngineering = 3,
		acArchitectural = 4,
		acFractional = 5
	}
}
