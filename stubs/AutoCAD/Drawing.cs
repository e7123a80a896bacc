// Stand-in for AutoCAD: the one in-memory drawing that its COM and managed API sides share, the
// stand-in's plain text ".dwg" format and the WMF picture that Export writes.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using Autodesk.AutoCAD.Interop;
using Autodesk.AutoCAD.Interop.Common;

namespace Autodesk.AutoCAD.StandIn
{
    internal class Drawing
    {
        internal const string ModelSpace = "*Model_Space";
        internal readonly List<AcadEntity> Model = new List<AcadEntity>();
        internal readonly List<AcadEntity> Paper = new List<AcadEntity>();
        internal readonly Dictionary<string, List<AcadEntity>> Blocks =
            new Dictionary<string, List<AcadEntity>>(StringComparer.OrdinalIgnoreCase);
        internal readonly List<string> Layers = new List<string> { "0" };
        internal readonly List<AcadSelectionSet> SelectionSets = new List<AcadSelectionSet>();
        /// <summary>What SendCommand queued; the host runs it after the current command.</summary>
        internal readonly Queue<string> Sent = new Queue<string>();
        /// <summary>
        /// Only these system variables exist in this stub, and GetVar throws for any other, while
        /// AutoCAD knows hundreds.
        /// </summary>
        internal readonly Dictionary<string, object> Vars = new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase)
        {
            ["TILEMODE"] = (short)1, ["CVPORT"] = (short)2, ["OSMODE"] = (short)4133, ["TEXTSIZE"] = 2.5,
            ["USERI2"] = (short)0, ["USERS5"] = "", ["CLAYER"] = "0", ["LASTPOINT"] = new double[3],
        };

        internal object GetVar(string name)
        {
            if (!Vars.TryGetValue(name, out var value)) throw new ArgumentException("eInvalidInput: unknown system variable " + name);
            return value;
        }

        internal void SetVar(string name, object value)
        {
            var old = GetVar(name);
            Vars[name] = old is double[]? (value as double[] ?? ParsePoint(value.ToString()))
                : Convert.ChangeType(value, old.GetType(), CultureInfo.InvariantCulture);
        }

        internal List<AcadEntity> Space(string name) => name == ModelSpace ? Model : Blocks[name];

        internal void AddLayer(string name)
        {
            if (!Layers.Contains(name, StringComparer.OrdinalIgnoreCase)) Layers.Add(name);
        }

        /// <summary>Makes the model space of another drawing a block of this one, with its layers and blocks.</summary>
        internal void DefineBlock(string name, Drawing source)
        {
            source.Layers.ForEach(AddLayer);
            foreach (var block in source.Blocks) if (!Blocks.ContainsKey(block.Key)) Blocks[block.Key] = block.Value;
            Blocks[name] = source.Model;
        }

        internal static Drawing Read(string path)
        {
            var drawing = new Drawing();
            var target = drawing.Model;
            foreach (var line in File.ReadAllLines(path))
            {
                var fields = line.Split(new[] { ' ' }, 2);
                switch (fields[0])
                {
                    case "": break;
                    case "LAYER": drawing.AddLayer(fields[1]); break;
                    case "BLOCK": target = drawing.Blocks[fields[1]] = new List<AcadEntity>(); break;
                    case "END": target = drawing.Model; break;
                    default: target.Add(AcadEntity.Parse(line, target)); break;
                }
            }
            return drawing;
        }

        /// <summary>Writes entities with the layers they use and the blocks they insert.</summary>
        internal void Write(string path, ICollection<AcadEntity> entities)
        {
            var blocks = new List<string>();
            var layers = new List<string> { "0" };
            void Collect(IEnumerable<AcadEntity> list)
            {
                foreach (var entity in list)
                {
                    if (!layers.Contains(entity.Layer)) layers.Add(entity.Layer);
                    if (entity is AcadBlockReference insert && !blocks.Contains(insert.Name))
                    {
                        Collect(Blocks[insert.Name]);
                        blocks.Add(insert.Name);
                    }
                }
            }
            Collect(entities);
            var lines = layers.Select(l => "LAYER " + l).ToList();
            foreach (var block in blocks)
            {
                lines.Add("BLOCK " + block);
                lines.AddRange(Blocks[block].Select(e => e.ToString()));
                lines.Add("END");
            }
            lines.AddRange(entities.Select(e => e.ToString()));
            File.WriteAllLines(path, lines);
        }

        /// <summary>"x,y" or "x,y,z" as typed at a point prompt; null when it is not a point.</summary>
        internal static double[] ParsePoint(string text)
        {
            var parts = text.Split(',');
            var point = new double[3];
            if (parts.Length < 2 || parts.Length > 3) return null;
            for (var i = 0; i < parts.Length; i++)
                if (!double.TryParse(parts[i], NumberStyles.Float, CultureInfo.InvariantCulture, out point[i])) return null;
            return point;
        }

        internal static string Format(params double[] values) =>
            string.Join(" ", values.Select(v => v.ToString("R", CultureInfo.InvariantCulture)));

        /// <summary>
        /// A placeable WMF of the entities' outlines, drawn in a square window of 1000 units so that
        /// System.Drawing scales it evenly.
        /// </summary>
        internal byte[] Wmf(IEnumerable<AcadEntity> entities)
        {
            var segments = entities.SelectMany(e => e.Segments(this)).ToList();
            var all = segments.SelectMany(s => new[] { s[0], s[1] }).ToList();
            double minX = all.Select(p => p[0]).DefaultIfEmpty().Min(), minY = all.Select(p => p[1]).DefaultIfEmpty().Min();
            var size = Math.Max(all.Select(p => Math.Max(p[0] - minX, p[1] - minY)).DefaultIfEmpty().Max(), 1e-9);
            var records = new List<ushort[]> { new ushort[] { 0x0103, 8 }, new ushort[] { 0x020B, 0, 0 }, new ushort[] { 0x020C, 1000, 1000 } };
            ushort X(double[] p) => (ushort)(50 + (p[0] - minX) / size * 900);
            ushort Y(double[] p) => (ushort)(950 - (p[1] - minY) / size * 900);
            foreach (var s in segments)
            {
                records.Add(new ushort[] { 0x0214, Y(s[0]), X(s[0]) });
                records.Add(new ushort[] { 0x0213, Y(s[1]), X(s[1]) });
            }
            records.Add(new ushort[] { 0x0000 });
            var body = new List<ushort>();
            foreach (var record in records)
            {
                body.Add((ushort)(record.Length + 2));
                body.Add(0);
                body.AddRange(record);
            }
            var header = new List<ushort> { 0xCDD7, 0x9AC6, 0, 0, 0, 1000, 1000, 1440, 0, 0 };
            header.Add(header.Aggregate((ushort)0, (a, b) => (ushort)(a ^ b)));
            header.AddRange(new ushort[] { 1, 9, 0x0300, (ushort)(9 + body.Count), (ushort)((9 + body.Count) >> 16), 0, 5, 0, 0 });
            return header.Concat(body).SelectMany(BitConverter.GetBytes).ToArray();
        }
    }
}
