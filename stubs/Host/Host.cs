// Stand-in for AutoCAD's command line: loads a plug-in by path as NETLOAD does, calls its
// IExtensionApplication, optionally opens a drawing, then runs what is typed at "Command:".
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Linq;
using System.Reflection;
using Autodesk.AutoCAD.ApplicationServices;
using Autodesk.AutoCAD.Interop.Common;
using Autodesk.AutoCAD.Runtime;

/// <summary>
/// Loads the named plug-in, then runs each typed line until QUIT or end of input, with strings the
/// plug-in sent run afterwards as if typed.
/// </summary>
public static class Host
{
    static readonly Dictionary<string, MethodInfo> Commands = new Dictionary<string, MethodInfo>(StringComparer.OrdinalIgnoreCase);

    public static int Main(string[] args)
    {
        if (args.Length == 0)
        {
            Console.Error.WriteLine("usage: Host.exe ClassLibrary1.dll [drawing.dwg]");
            return 2;
        }
        Load(args[0]);
        if (args.Length > 1) Application.DocumentManager.Open(args[1]);
        while (true)
        {
            Console.Write("\nCommand: ");
            var line = Console.ReadLine();
            if (line == null || !Run(line)) return 0;
        }
    }

    public static void Load(string path)
    {
        // As AutoCAD does, the plug-in's dependencies are found beside it.
        var folder = System.IO.Path.GetDirectoryName(System.IO.Path.GetFullPath(path));
        AppDomain.CurrentDomain.AssemblyResolve += (sender, e) =>
        {
            var file = System.IO.Path.Combine(folder, new AssemblyName(e.Name).Name + ".dll");
            return System.IO.File.Exists(file) ? Assembly.LoadFrom(file) : null;
        };
        foreach (var type in Assembly.LoadFrom(path).GetExportedTypes())
        {
            foreach (var method in type.GetMethods())
            {
                var command = method.GetCustomAttribute<CommandMethodAttribute>();
                if (command != null) Commands[command.GlobalName] = method;
            }
            if (typeof(IExtensionApplication).IsAssignableFrom(type))
                ((IExtensionApplication)Activator.CreateInstance(type)).Initialize();
        }
    }

    /// <summary>Runs one typed line, then what the command sent; False for QUIT.</summary>
    public static bool Run(string line)
    {
        var words = line.Split(new[] { ' ' }, 3, StringSplitOptions.RemoveEmptyEntries);
        var drawing = Application.DocumentManager.MdiActiveDocument.Drawing;
        if (words.Length == 0) return true;
        try
        {
            switch (words[0].ToUpperInvariant())
            {
                case "QUIT":
                    return false;
                case "LIST":
                    var number = 0;
                    foreach (AcadEntity entity in drawing.Model.ToList()) Console.WriteLine($"{++number} {entity}");
                    break;
                case "SETVAR":
                    if (words.Length > 2) drawing.SetVar(words[1], words[2]);
                    var value = drawing.GetVar(words[1]);
                    Console.WriteLine($"{words[1].ToUpperInvariant()} = {(value is double[] point ? string.Join(",", point.Select(v => v.ToString(CultureInfo.InvariantCulture))) : Convert.ToString(value, CultureInfo.InvariantCulture))}");
                    break;
                default:
                    if (!Commands.TryGetValue(words[0], out var method))
                    {
                        Console.WriteLine($"Unknown command \"{words[0].ToUpperInvariant()}\".");
                        break;
                    }
                    // Unlike AutoCAD, which keeps one instance per document for an instance
                    // command method, this stub creates a new instance on every call.
                    method.Invoke(method.IsStatic ? null : Activator.CreateInstance(method.DeclaringType), null);
                    break;
            }
        }
        catch (System.Exception e)
        {
            Console.WriteLine("; error: " + (e.InnerException ?? e).Message);
        }
        while (drawing.Sent.Count > 0)
        {
            var sent = drawing.Sent.Dequeue();
            // LISP expressions sent to the command line are printed here, not evaluated as AutoCAD
            // would.
            if (sent.TrimStart().StartsWith("("))
                Console.WriteLine($"Command: {sent.Trim()}\n; received; this AutoCAD-side LISP is not part of the stand-in");
            else
                foreach (var typed in sent.Split('\r', '\n')) Run(typed);
        }
        return true;
    }
}
