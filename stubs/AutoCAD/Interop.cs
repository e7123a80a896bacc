// Stand-in for AutoCAD's COM interop (Autodesk.AutoCAD.Interop): the application, its document,
// selection sets and the command-line input of AcadUtility, over the stand-in's in-memory drawing.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Runtime.InteropServices;
using Autodesk.AutoCAD.Interop.Common;
using Autodesk.AutoCAD.StandIn;

namespace Autodesk.AutoCAD.Interop
{
    public class AcadApplication
    {
        public AcadDocument ActiveDocument => ApplicationServices.Application.DocumentManager.MdiActiveDocument.AcadDocument;

        /// <summary>The stand-in has no screen to zoom.</summary>
        public void ZoomExtents() { }
    }

    public class AcadDocument
    {
        internal readonly Drawing Drawing;

        internal AcadDocument(Drawing drawing) => Drawing = drawing;

        public AcadApplication Application => ApplicationServices.Application.AcadApplication;
        public AcadLayer ActiveLayer => new AcadLayer { Name = (string)Drawing.Vars["CLAYER"] };
        public IEnumerable Layers => Drawing.Layers.Select(name => new AcadLayer { Name = name }).ToList();
        /// <summary>
        /// Always these three names here, where AutoCAD lists the linetypes loaded in the drawing.
        /// </summary>
        public IEnumerable Linetypes => new[] { "ByBlock", "ByLayer", "Continuous" }.Select(name => new AcadLineType { Name = name }).ToList();
        public AcadModelSpace ModelSpace => new AcadModelSpace(Drawing);
        public AcadPaperSpace PaperSpace => new AcadPaperSpace(Drawing);
        public AcadSelectionSets SelectionSets => new AcadSelectionSets(Drawing);
        public AcadUtility Utility { get; } = new AcadUtility();

        /// <summary>The stand-in has no screen to regenerate.</summary>
        public void Regen(AcRegenType WhichViewports) { }

        /// <summary>Writes Name plus the extension; only "wmf" is known.</summary>
        public void Export(string FileName, string Extension, AcadSelectionSet SelectionSet)
        {
            if (!Extension.Equals("wmf", StringComparison.OrdinalIgnoreCase)) throw new NotSupportedException("Export to " + Extension);
            File.WriteAllBytes(FileName + "." + Extension, Drawing.Wmf(SelectionSet.Items));
        }

        public void Wblock(string FileName, AcadSelectionSet SelectionSet) => Drawing.Write(FileName, SelectionSet.Items);

        public void SetVariable(string Name, object Value) => Drawing.SetVar(Name, Value);

        public void SendCommand(string Command) => Drawing.Sent.Enqueue(Command);
    }

    public class AcadSelectionSets
    {
        readonly Drawing drawing;

        internal AcadSelectionSets(Drawing drawing) => this.drawing = drawing;

        public int Count => drawing.SelectionSets.Count;

        /// <summary>
        /// Index must convert to a number here; AutoCAD's collection also takes a selection set's
        /// name.
        /// </summary>
        public AcadSelectionSet Item(object Index) => drawing.SelectionSets[Convert.ToInt32(Index)];

        public AcadSelectionSet Add(string Name)
        {
            if (drawing.SelectionSets.Any(s => s.Name.Equals(Name, StringComparison.OrdinalIgnoreCase)))
                throw new COMException("Duplicate record name", unchecked((int)0x80200019));
            var set = new AcadSelectionSet(drawing, Name);
            drawing.SelectionSets.Add(set);
            return set;
        }
    }

    public class AcadSelectionSet : IEnumerable
    {
        readonly Drawing drawing;
        internal readonly List<AcadEntity> Items = new List<AcadEntity>();

        internal AcadSelectionSet(Drawing drawing, string name)
        {
            this.drawing = drawing;
            Name = name;
        }

        public string Name { get; }
        public int Count => Items.Count;
        public IEnumerator GetEnumerator() => Items.ToList().GetEnumerator();
        public void Clear() => Items.Clear();
        public void Delete() => drawing.SelectionSets.Remove(this);

        /// <summary>
        /// Only acSelectionSetAll works here, and FilterType and FilterData are ignored, so every
        /// model space entity is taken; AutoCAD supports other modes and applies the filter.
        /// </summary>
        public void Select(AcSelect Mode, object Point1 = null, object Point2 = null, object FilterType = null, object FilterData = null)
        {
            if (Mode != AcSelect.acSelectionSetAll) throw new NotSupportedException("selection mode " + Mode);
            Items.AddRange(drawing.Model.Except(Items).ToList());
        }

        /// <summary>Objects are picked by typing the numbers that LIST shows; an empty answer picks none.</summary>
        public void SelectOnScreen(object FilterType = null, object FilterData = null)
        {
            Console.Write("\nSelect objects (numbers as LIST shows them): ");
            var answer = Console.ReadLine() ?? "";
            foreach (var word in answer.Split(new[] { ' ', ',' }, StringSplitOptions.RemoveEmptyEntries))
            {
                if (int.TryParse(word, out var number) && number >= 1 && number <= drawing.Model.Count && !Items.Contains(drawing.Model[number - 1]))
                    Items.Add(drawing.Model[number - 1]);
            }
        }
    }

    /// <summary>Input at the command line: points are typed "x,y[,z]", and an empty answer cancels.</summary>
    public class AcadUtility
    {
        int inputBits;
        string lastInput = "";

        /// <summary>
        /// Of the InitializeUserInput bits, only 128 (arbitrary input) has an effect here, and
        /// Point draws no rubber-band line; as in AutoCAD, the bits hold for this one call.
        /// </summary>
        public object GetPoint(object Point = null, object Prompt = null)
        {
            var bits = inputBits;
            inputBits = 0;
            while (true)
            {
                Console.Write(((Prompt as string) ?? "\nPoint: ").Replace("\\n", "\n"));
                var answer = Console.ReadLine();
                if (string.IsNullOrWhiteSpace(answer)) throw new COMException("User input is a cancel", unchecked((int)0x80020009));
                var point = Drawing.ParsePoint(answer.Trim());
                if (point != null) return point;
                lastInput = answer.Trim();
                if ((bits & 128) != 0) throw new COMException("User input is a keyword", -2145320928);
                Console.WriteLine("Invalid point.");
            }
        }

        public object GetCorner(object Point, object Prompt = null) => GetPoint(Point, Prompt);

        public string GetInput() => lastInput;

        public void InitializeUserInput(int Bits, object KeyWordList = null) => inputBits = Bits;

        /// <summary>The stand-in's UCS is the world coordinate system.</summary>
        public object TranslateCoordinates(object Point, AcCoordinateSystem From, AcCoordinateSystem To, int Displacement, object OCSNormal = null) =>
            ((double[])Point).Clone();

        /// <summary>Decimal units with the given number of decimals.</summary>
        public string RealToString(double Value, AcUnits Unit, int Precision) =>
            Value.ToString("F" + Precision, CultureInfo.InvariantCulture);
    }

    public class AcadPreferences
    {
        public AcadPreferencesFiles Files { get; } = new AcadPreferencesFiles();
    }

    public class AcadPreferencesFiles
    {
        /// <summary>The support folders, ";"-separated, from the ACAD environment variable.</summary>
        public string SupportPath => Environment.GetEnvironmentVariable("ACAD") ?? "";
    }
}
