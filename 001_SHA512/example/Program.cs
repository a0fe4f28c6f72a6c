// Does the host's (CD_Archiver's) part for a plug-in:
//   mono HostExample.exe PLUGIN.dll FILE...
// loads the plug-in, creates each IPlugin type in it, and for each file whose name fits the
// plug-in's Filter prints "file<TAB>key<TAB>value" for each entry GetMetadata gives.
using CD_Archiver.Interfaces;
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Text.RegularExpressions;

class Program
{
    static int Main(string[] args)
    {
        if (args.Length < 1)
        {
            Console.Error.WriteLine("usage: HostExample PLUGIN.dll FILE...");
            return 1;
        }

        Assembly assembly = Assembly.LoadFrom(args[0]);
        var types = assembly.GetTypes()
            .Where(t => typeof(IPlugin).IsAssignableFrom(t) && !t.IsAbstract && !t.IsInterface);

        foreach (Type type in types)
        {
            var plugin = (IPlugin)Activator.CreateInstance(type);
            // The Filter is a wildcard pattern such as "*.*": '*' is any run of characters, '?' one.
            var filter = new Regex("^" + Regex.Escape(plugin.Filter).Replace(@"\*", ".*").Replace(@"\?", ".") + "$",
                RegexOptions.IgnoreCase);

            foreach (string file in args.Skip(1))
            {
                if (!filter.IsMatch(Path.GetFileName(file)))
                    continue;
                foreach (var entry in plugin.GetMetadata(file, new Dictionary<string, string>()))
                    Console.WriteLine(file + "\t" + entry.Key + "\t" + entry.Value);
            }
        }
        return 0;
    }
}
