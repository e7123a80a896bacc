/*
 * Lists the two regeneration scopes for AutoCAD COM calls as an embedded, equivalence-matched
 * interop enum.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace Autodesk.AutoCAD.Interop.Common
{
	[TypeIdentifier("9f83c3e8-aaa3-4b0b-a256-f0df98da74bc", "Autodesk.AutoCAD.Interop.Common.AcRegenType")]
	[Guid("5D0D6694-2040-47DD-BBAD-0D1341FE385F")]
	public enum AcRegenType
	{
		/// <summary>
		/// Implicitly 0; acAllViewports is 1.
		/// </summary>
		acActiveViewport,
		acAllViewports
	}
}
