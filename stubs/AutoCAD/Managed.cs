// Stand-in for AutoCAD's managed API (ApplicationServices, DatabaseServices, EditorInput, Geometry,
// Runtime) over the same in-memory drawing as the COM side.
using System;
using System.Collections;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using Autodesk.AutoCAD.DatabaseServices;
using Autodesk.AutoCAD.EditorInput;
using Autodesk.AutoCAD.Interop;
using Autodesk.AutoCAD.Interop.Common;
using Autodesk.AutoCAD.StandIn;

namespace Autodesk.AutoCAD.ApplicationServices
{
    public static class Application
    {
        public static DocumentCollection DocumentManager { get; } = new DocumentCollection();
        public static AcadPreferences Preferences { get; } = new AcadPreferences();
        public static AcadApplication AcadApplication { get; } = new AcadApplication();

        public static object GetSystemVariable(string name) => DocumentManager.MdiActiveDocument.Drawing.GetVar(name);

        public static void SetSystemVariable(string name, object value) => DocumentManager.MdiActiveDocument.Drawing.SetVar(name, value);
    }

    /// <summary>One document at a time: an opened drawing replaces the active one.</summary>
    public class DocumentCollection
    {
        public Document MdiActiveDocument { get; private set; } = new Document(new Drawing());

        public Document Open(string fileName) => MdiActiveDocument = new Document(Drawing.Read(fileName));
    }

    public class Document
    {
        internal readonly Drawing Drawing;
        internal readonly AcadDocument AcadDocument;

        internal Document(Drawing drawing)
        {
            Drawing = drawing;
            AcadDocument = new AcadDocument(drawing);
            Database = new Database(drawing);
        }

        public Database Database { get; }
        public Editor Editor { get; } = new Editor();
    }
}

namespace Autodesk.AutoCAD.EditorInput
{
    public class Editor
    {
        public void WriteMessage(string message) => Console.Write(message);
    }
}

namespace Autodesk.AutoCAD.Geometry
{
    public struct Point3d
    {
        public Point3d(double x, double y, double z) => (X, Y, Z) = (x, y, z);
        public double X { get; }
        public double Y { get; }
        public double Z { get; }
    }

    public struct Scale3d
    {
        public Scale3d(double x, double y, double z) => (X, Y, Z) = (x, y, z);
        public double X { get; }
        public double Y { get; }
        public double Z { get; }
    }
}

namespace Autodesk.AutoCAD.Runtime
{
    public interface IExtensionApplication
    {
        void Initialize();
        void Terminate();
    }

    [AttributeUsage(AttributeTargets.Method)]
    public class CommandMethodAttribute : Attribute
    {
        public CommandMethodAttribute(string globalName) => GlobalName = globalName;
        public string GlobalName { get; }
    }
}

namespace Autodesk.AutoCAD.DatabaseServices
{
    public enum OpenMode { ForRead, ForWrite }

    public struct ObjectId
    {
        readonly DBObject target;

        internal ObjectId(DBObject target) => this.target = target;

        public DBObject GetObject(OpenMode mode) => target;
    }

    public abstract class DBObject
    {
    }

    public class Database : IDisposable
    {
        internal Drawing Drawing;

        internal Database(Drawing drawing) => Drawing = drawing;

        public Database(bool buildDefaultDrawing, bool noDocument) => Drawing = new Drawing();

        public ObjectId BlockTableId => new ObjectId(new BlockTable(Drawing));
        public ObjectId LayerTableId => new ObjectId(new LayerTable(Drawing));
        public TransactionManager TransactionManager { get; } = new TransactionManager();

        public void ReadDwgFile(string fileName, FileShare mode, bool allowCPConversion, string password) => Drawing = Drawing.Read(fileName);

        /// <summary>Makes the other database's model space a block of this one and returns its record.</summary>
        public ObjectId Insert(string blockName, Database dataBase, bool preserveSourceDatabase)
        {
            Drawing.DefineBlock(blockName, dataBase.Drawing);
            return new ObjectId(new BlockTableRecord(Drawing, blockName));
        }

        public void Dispose() { }
    }

    public class TransactionManager
    {
        public Transaction StartTransaction() => new Transaction();
    }

    /// <summary>Changes take effect at once; the stand-in keeps no undo.</summary>
    public class Transaction : IDisposable
    {
        public DBObject GetObject(ObjectId id, OpenMode mode) => id.GetObject(mode);
        public void AddNewlyCreatedDBObject(DBObject obj, bool add) { }
        public void Commit() { }
        public void Dispose() { }
    }

    public class BlockTable : DBObject
    {
        readonly Drawing drawing;

        internal BlockTable(Drawing drawing) => this.drawing = drawing;

        /// <summary>
        /// A missing key throws ArgumentException here, where AutoCAD throws its own runtime
        /// exception with the status eKeyNotFound.
        /// </summary>
        public ObjectId this[string key] => key == BlockTableRecord.ModelSpace || drawing.Blocks.ContainsKey(key)
            ? new ObjectId(new BlockTableRecord(drawing, key))
            : throw new ArgumentException("eKeyNotFound: no block " + key);
    }

    public class BlockTableRecord : DBObject
    {
        public const string ModelSpace = Drawing.ModelSpace;
        readonly Drawing drawing;

        internal BlockTableRecord(Drawing drawing, string name)
        {
            this.drawing = drawing;
            Name = name;
        }

        public string Name { get; }

        /// <summary>The entity becomes one of the COM side's entities of this block or of model space.</summary>
        public ObjectId AppendEntity(Entity entity)
        {
            // ToAcad copies the entity, so changes made to it after this call do not reach the
            // drawing; in AutoCAD, the appended object itself is in the database.
            var added = entity.ToAcad();
            added.Owner = drawing.Space(Name);
            added.Owner.Add(added);
            return new ObjectId(entity);
        }
    }

    public abstract class Entity : DBObject
    {
        public string Layer { get; set; } = "0";
        internal abstract AcadEntity ToAcad();
    }

    public class BlockReference : Entity
    {
        public BlockReference(Geometry.Point3d position, ObjectId blockTableRecord)
        {
            Position = position;
            Name = ((BlockTableRecord)blockTableRecord.GetObject(OpenMode.ForRead)).Name;
        }

        public Geometry.Point3d Position { get; }
        public string Name { get; }
        public Geometry.Scale3d ScaleFactors { get; set; } = new Geometry.Scale3d(1, 1, 1);
        public double Rotation { get; set; }

        internal override AcadEntity ToAcad() => new AcadBlockReference
        {
            Name = Name, Layer = Layer, Rotation = Rotation, InsertionPoint = new[] { Position.X, Position.Y, Position.Z },
            XScaleFactor = ScaleFactors.X, YScaleFactor = ScaleFactors.Y, ZScaleFactor = ScaleFactors.Z,
        };
    }

    public class LayerTable : DBObject, IEnumerable<ObjectId>
    {
        readonly Drawing drawing;

        internal LayerTable(Drawing drawing) => this.drawing = drawing;

        public IEnumerator<ObjectId> GetEnumerator() =>
            drawing.Layers.Select(name => new ObjectId(new LayerTableRecord { Name = name })).ToList().GetEnumerator();

        IEnumerator IEnumerable.GetEnumerator() => GetEnumerator();
    }

    public class LayerTableRecord : DBObject
    {
        public string Name { get; set; }
    }
}
