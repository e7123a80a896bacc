// Stand-in for AutoCAD's COM interop entities (Autodesk.AutoCAD.Interop.Common): lines, texts,
// rotated dimensions and block references of the stand-in's in-memory drawing.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Globalization;
using System.Linq;
using Autodesk.AutoCAD.StandIn;

namespace Autodesk.AutoCAD.Interop.Common
{
    /// <summary>
    /// Only the world and user coordinate systems exist here; the interop library's enum also has
    /// display, paper space display and object coordinate systems.
    /// </summary>
    public enum AcCoordinateSystem { acWorld, acUCS }

    public interface IAcadObject
    {
        string ObjectName { get; }
        void Delete();
    }

    public abstract class AcadEntity : IAcadObject
    {
        /// <summary>The model space or block list that holds the entity.</summary>
        internal List<AcadEntity> Owner;
        public string Layer { get; set; } = "0";
        public int color { get; set; } = 256;
        public string Linetype { get; set; } = "ByLayer";
        public abstract string ObjectName { get; }
        /// <summary>
        /// AutoCAD's entity interface has no TextString, TextOverride or Measurement; this stub
        /// declares them on every entity, so code using them compiles against any entity, and an
        /// entity that lacks them throws MissingMemberException at run time.
        /// </summary>
        public virtual string TextString { get => throw NotOf(); set => throw NotOf(); }
        public virtual string TextOverride { get => throw NotOf(); set => throw NotOf(); }
        public virtual double Measurement => throw NotOf();
        internal abstract double[][] Points { get; }
        /// <summary>The fields of the file line after the layer, color and linetype.</summary>
        internal abstract string Data { get; }
        internal abstract IEnumerable<double[][]> Segments(Drawing drawing);

        public void Move(object FromPoint, object ToPoint)
        {
            double[] from = (double[])FromPoint, to = (double[])ToPoint;
            foreach (var point in Points)
                for (var i = 0; i < 3; i++) point[i] += to[i] - from[i];
        }

        public void Delete() => Owner.Remove(this);

        /// <summary>
        /// Empty in this stub, where AutoCAD redraws the entity on screen.
        /// </summary>
        public void Update() { }

        Exception NotOf() => new MissingMemberException(ObjectName + " has no such property");

        public override string ToString() => $"{GetType().Name.Substring(4).ToUpperInvariant()} {Layer} {color} {Linetype} {Data}";

        internal static AcadEntity Parse(string line, List<AcadEntity> owner)
        {
            var f = line.Split(' ');
            AcadEntity entity;
            switch (f[0])
            {
                case "LINE": entity = new AcadLine(); break;
                case "TEXT": entity = new AcadText(); break;
                case "DIMROTATED": entity = new AcadDimRotated(); break;
                case "BLOCKREFERENCE": entity = new AcadBlockReference(); break;
                default: throw new FormatException("unknown entity: " + line);
            }
            entity.Layer = f[1];
            entity.color = int.Parse(f[2], CultureInfo.InvariantCulture);
            entity.Linetype = f[3];
            var values = f.Skip(4).Take(entity.Points.Length * 3).Select(v => double.Parse(v, CultureInfo.InvariantCulture)).ToArray();
            for (var i = 0; i < values.Length; i++) entity.Points[i / 3][i % 3] = values[i];
            entity.ReadRest(f.Skip(4 + values.Length).ToArray());
            entity.Owner = owner;
            return entity;
        }

        /// <summary>Reads the fields after the points.</summary>
        internal virtual void ReadRest(string[] rest) { }

        internal static double[][] Segment(double[] a, double[] b) => new[] { a, b };
    }

    public class AcadLine : AcadEntity
    {
        public double[] StartPoint { get; set; } = new double[3];
        public double[] EndPoint { get; set; } = new double[3];
        public override string ObjectName => "AcDbLine";
        internal override double[][] Points => new[] { StartPoint, EndPoint };
        internal override string Data => Drawing.Format(StartPoint.Concat(EndPoint).ToArray());
        internal override IEnumerable<double[][]> Segments(Drawing drawing) => new[] { Segment(StartPoint, EndPoint) };
    }

    public class AcadText : AcadEntity
    {
        public double[] InsertionPoint { get; set; } = new double[3];
        public double Height { get; set; }
        public override string TextString { get; set; } = "";
        public override string ObjectName => "AcDbText";
        internal override double[][] Points => new[] { InsertionPoint };
        internal override string Data => Drawing.Format(InsertionPoint.Concat(new[] { Height }).ToArray()) + " " + TextString;

        internal override void ReadRest(string[] rest)
        {
            Height = double.Parse(rest[0], CultureInfo.InvariantCulture);
            TextString = string.Join(" ", rest.Skip(1));
        }

        /// <summary>The text's baseline, as wide as its characters at 0.8 of the height each.</summary>
        internal override IEnumerable<double[][]> Segments(Drawing drawing) => new[]
        {
            Segment(InsertionPoint, new[] { InsertionPoint[0] + TextString.Length * Height * 0.8, InsertionPoint[1], 0 }),
        };
    }

    /// <summary>A rotated dimension: the distance between its two origins along the rotation.</summary>
    public class AcadDimRotated : AcadEntity
    {
        public double[] ExtLine1Point { get; set; } = new double[3];
        public double[] ExtLine2Point { get; set; } = new double[3];
        public double[] DimLinePoint { get; set; } = new double[3];
        public double Rotation { get; set; }
        public override string TextOverride { get; set; } = "";
        public override string ObjectName => "AcDbRotatedDimension";
        internal override double[][] Points => new[] { ExtLine1Point, ExtLine2Point, DimLinePoint };
        double[] Direction => new[] { Math.Cos(Rotation), Math.Sin(Rotation), 0 };

        /// <summary>Read-only, as in AutoCAD: the distance between the origins along the rotation.</summary>
        public override double Measurement => Math.Abs(Along(ExtLine2Point) - Along(ExtLine1Point));

        double Along(double[] p) => p[0] * Direction[0] + p[1] * Direction[1];

        internal override string Data => Drawing.Format(ExtLine1Point.Concat(ExtLine2Point).Concat(DimLinePoint).Concat(new[] { Rotation }).ToArray()) + " " + TextOverride;

        internal override void ReadRest(string[] rest)
        {
            Rotation = double.Parse(rest[0], CultureInfo.InvariantCulture);
            TextOverride = string.Join(" ", rest.Skip(1));
        }

        /// <summary>Both extension lines and the dimension line between their feet.</summary>
        internal override IEnumerable<double[][]> Segments(Drawing drawing)
        {
            double[] Foot(double[] p) => new[]
            {
                DimLinePoint[0] + Direction[0] * (Along(p) - Along(DimLinePoint)),
                DimLinePoint[1] + Direction[1] * (Along(p) - Along(DimLinePoint)), 0,
            };
            return new[] { Segment(ExtLine1Point, Foot(ExtLine1Point)), Segment(ExtLine2Point, Foot(ExtLine2Point)), Segment(Foot(ExtLine1Point), Foot(ExtLine2Point)) };
        }
    }

    public class AcadBlockReference : AcadEntity
    {
        public string Name { get; set; }
        public double[] InsertionPoint { get; set; } = new double[3];
        public double XScaleFactor { get; set; } = 1;
        public double YScaleFactor { get; set; } = 1;
        public double ZScaleFactor { get; set; } = 1;
        public double Rotation { get; set; }
        public override string ObjectName => "AcDbBlockReference";
        internal override double[][] Points => new[] { InsertionPoint };
        internal override string Data => Drawing.Format(InsertionPoint.Concat(new[] { XScaleFactor, YScaleFactor, ZScaleFactor, Rotation }).ToArray()) + " " + Name;

        internal override void ReadRest(string[] rest)
        {
            var values = rest.Take(4).Select(v => double.Parse(v, CultureInfo.InvariantCulture)).ToArray();
            (XScaleFactor, YScaleFactor, ZScaleFactor, Rotation) = (values[0], values[1], values[2], values[3]);
            Name = string.Join(" ", rest.Skip(4));
        }

        /// <summary>The block's outlines, scaled, rotated and moved to the insertion point.</summary>
        internal override IEnumerable<double[][]> Segments(Drawing drawing)
        {
            double cos = Math.Cos(Rotation), sin = Math.Sin(Rotation);
            double[] Place(double[] p) => new[]
            {
                InsertionPoint[0] + cos * p[0] * XScaleFactor - sin * p[1] * YScaleFactor,
                InsertionPoint[1] + sin * p[0] * XScaleFactor + cos * p[1] * YScaleFactor, 0,
            };
            return drawing.Blocks[Name].SelectMany(e => e.Segments(drawing)).Select(s => Segment(Place(s[0]), Place(s[1])));
        }
    }

    /// <summary>Model or paper space, or a block's definition: a list of entities.</summary>
    public class AcadBlock : IAcadBlock
    {
        internal readonly Drawing Drawing;
        internal readonly List<AcadEntity> Entities;

        internal AcadBlock(Drawing drawing, List<AcadEntity> entities)
        {
            Drawing = drawing;
            Entities = entities;
        }

        public string ObjectName => "AcDbBlockTableRecord";
        public AcadEntity Item(object Index) => Entities[Convert.ToInt32(Index)];
        public IEnumerator GetEnumerator() => Entities.ToList().GetEnumerator();
        public void Delete() => throw new InvalidOperationException("a drawing's spaces cannot be deleted");

        T Add<T>(T entity) where T : AcadEntity
        {
            entity.Layer = (string)Drawing.Vars["CLAYER"];
            entity.Owner = Entities;
            Entities.Add(entity);
            return entity;
        }

        public AcadLine AddLine(object StartPoint, object EndPoint) =>
            Add(new AcadLine { StartPoint = (double[])((double[])StartPoint).Clone(), EndPoint = (double[])((double[])EndPoint).Clone() });

        public AcadText AddText(string TextString, object InsertionPoint, double Height) =>
            Add(new AcadText { TextString = TextString, InsertionPoint = (double[])((double[])InsertionPoint).Clone(), Height = Height });

        /// <summary>Name is a block of the drawing, or a drawing file that becomes the block of its file name.</summary>
        public AcadBlockReference InsertBlock(object InsertionPoint, string Name, double Xscale, double Yscale, double ZScale, double Rotation)
        {
            if (Name.EndsWith(".dwg", StringComparison.OrdinalIgnoreCase))
            {
                var file = Name;
                Name = System.IO.Path.GetFileNameWithoutExtension(Name.Replace('\\', '/'));
                Drawing.DefineBlock(Name, Drawing.Read(file));
            }
            if (!Drawing.Blocks.ContainsKey(Name)) throw new ArgumentException("eKeyNotFound: no block " + Name);
            return Add(new AcadBlockReference
            {
                Name = Name, InsertionPoint = (double[])((double[])InsertionPoint).Clone(),
                XScaleFactor = Xscale, YScaleFactor = Yscale, ZScaleFactor = ZScale, Rotation = Rotation,
            });
        }
    }

    public class AcadModelSpace : AcadBlock
    {
        internal AcadModelSpace(Drawing drawing) : base(drawing, drawing.Model) { }
    }

    public class AcadPaperSpace : AcadBlock
    {
        internal AcadPaperSpace(Drawing drawing) : base(drawing, drawing.Paper) { }
    }

    /// <summary>
    /// Only Name exists here, while AutoCAD's layer also carries color, linetype and on, freeze and
    /// lock state; setting Name in AutoCAD renames the layer in the drawing, but here it changes
    /// only this object.
    /// </summary>
    public class AcadLayer
    {
        public string Name { get; set; }
    }

    /// <summary>
    /// As with AcadLayer, setting Name here renames nothing in the drawing, unlike AutoCAD.
    /// </summary>
    public class AcadLineType
    {
        public string Name { get; set; }
    }
}
