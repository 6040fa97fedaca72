// Stand-in for SharpShell's server registration manager srm.exe: "srm install <dll> [-codebase]"
// registers the shell-extension classes of a server DLL (those with COMServerAssociation
// attributes), "srm uninstall <dll>" unregisters them. There is no COM registry here: the entries
// are kept in srm-registry.txt beside srm.exe, one line per association:
// <dll full path> TAB <class full name> TAB <server kind> TAB <association type> TAB <extensions>.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Reflection;
using SharpShell.Attributes;

namespace srm
{
    internal static class Program
    {
        private static int Main(string[] args)
        {
            try
            {
                if (args.Length < 2 || (args[0] != "install" && args[0] != "uninstall")
                    || args.Skip(2).Any(a => a != "-codebase"))
                {
                    Console.Error.WriteLine("usage: srm install <server.dll> [-codebase] | srm uninstall <server.dll>");
                    return 2;
                }
                string dll = FindDll(args[1]);
                string registry = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "srm-registry.txt");
                var lines = File.Exists(registry) ? File.ReadAllLines(registry).ToList() : new List<string>();
                int removed = lines.RemoveAll(l => l.Split('\t')[0] == dll);

                if (args[0] == "install")
                {
                    var entries = ServerEntries(dll);
                    if (entries.Count == 0)
                    {
                        Console.Error.WriteLine("srm: no class with a COMServerAssociation attribute in " + dll);
                        return 1;
                    }
                    lines.AddRange(entries);
                    foreach (var e in entries)
                        Console.WriteLine("installed: " + e.Replace('\t', ' '));
                }
                else
                {
                    Console.WriteLine(removed == 0
                        ? "srm: nothing was registered for " + dll
                        : "uninstalled " + removed + " association(s) of " + dll);
                }
                File.WriteAllLines(registry, lines);
                return 0;
            }
            catch (Exception ex)
            {
                Console.Error.WriteLine("srm: " + ex.Message);
                return 1;
            }
        }

        // A relative name is taken from the current folder, else from srm.exe's own folder.
        private static string FindDll(string name)
        {
            string path = Path.GetFullPath(name);
            if (!File.Exists(path) && !Path.IsPathRooted(name))
                path = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, name);
            if (!File.Exists(path))
                throw new FileNotFoundException("server DLL not found: " + name);
            return path;
        }

        private static List<string> ServerEntries(string dll)
        {
            Type[] types;
            try
            {
                types = Assembly.LoadFrom(dll).GetTypes();
            }
            catch (ReflectionTypeLoadException ex)
            {
                types = ex.Types.Where(t => t != null).ToArray();
            }
            var entries = new List<string>();
            foreach (var type in types)
                foreach (COMServerAssociationAttribute a in type.GetCustomAttributes(typeof(COMServerAssociationAttribute), false))
                    entries.Add(string.Join("\t", dll, type.FullName, type.BaseType.Name,
                        a.AssociationType.ToString(), string.Join(",", a.Associations)));
            return entries;
        }
    }
}
