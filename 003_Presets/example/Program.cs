using System;
using System.Collections;
using System.Linq;
using System.Reflection;
using NorvoZo.Drawing;

// The host's part, which no file of the project does: make a shape, apply a preset to it by
// class name, print the adjustment values; then again on a shape that stores a value of its own.
static class Program
{
    static int Main(string[] args)
    {
        string name = args.Length > 0 ? args[0] : "TwoAdjustmentZeroShape";
        Type preset = Assembly.Load("Presets").GetType("Presets." + name);
        if (preset == null)
        {
            Console.Error.WriteLine("no preset class Presets." + name);
            return 1;
        }

        var shape = new Shape();
        Activator.CreateInstance(preset, shape);
        Console.WriteLine(name + " defaults: " + Show(shape.AvLst));

        string first = shape.AvLst.Keys.Cast<string>().OrderBy(k => k).FirstOrDefault();
        if (first == null) return 0;

        var stored = new Shape();
        stored.LoadedAvLst[first] = 12345;
        Activator.CreateInstance(preset, stored);
        Console.WriteLine(name + " with stored " + first + "=12345: " + Show(stored.AvLst));
        return 0;
    }

    static string Show(Hashtable avLst) =>
        avLst.Count == 0 ? "(none)" : string.Join(" ", avLst.Keys.Cast<string>().OrderBy(k => k).Select(k => k + "=" + avLst[k]));
}
