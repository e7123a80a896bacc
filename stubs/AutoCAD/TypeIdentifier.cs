// Stand-in for AutoCAD: this assembly defines the interop types of Autodesk.AutoCAD.Interop.Common
// itself, so their [TypeIdentifier] must not mark them as types embedded from a type library.
// Compilers hide such embedded types and look for their defining assembly, which is this one. The
// alias gives the four files, unchanged, this plain attribute in its place.
global using TypeIdentifierAttribute = Autodesk.AutoCAD.StandIn.TypeLibraryNameAttribute;
using System;

namespace Autodesk.AutoCAD.StandIn
{
    /// <summary>Keeps the type library scope and name that those files give their types.</summary>
    [AttributeUsage(AttributeTargets.Interface | AttributeTargets.Enum)]
    public sealed class TypeLibraryNameAttribute : Attribute
    {
        public TypeLibraryNameAttribute() { }

        public TypeLibraryNameAttribute(string scope, string identifier) { }
    }
}
