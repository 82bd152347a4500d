// A stand-in for the native NordaNex engine, which can't be had here: it serves the engine's
// classes to the NordaNex interop assembly under Mono, then runs the program that uses them.
using System;
using System.Collections;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Runtime.InteropServices;
using NordaNex;

namespace NordaNexEngine
{
    public static class Engine
    {
        /// <summary>
        /// The classes served, by CLSID: ProjectClass's and the one BuilderClass creates.
        /// </summary>
        private static readonly Dictionary<Guid, Func<object>> Classes = new Dictionary<Guid, Func<object>>
        {
            { new Guid("36602490-3A0C-11D3-A6F6-00104B2947FB"), () => new EngineProject() },
            { new Guid("909E9F3C-ECC8-4AF3-9C38-6A981D637E7A"), () => new EngineBuilder() },
        };

        /// <summary>
        /// Registers a creation callback for each ComImport class of the NordaNex assembly that is
        /// served here, in the table Mono reads before it would call CoCreateInstance.
        /// </summary>
        public static void Serve()
        {
            var callbacks = (Hashtable)typeof(ExtensibleClassFactory)
                .GetField("hashtable", BindingFlags.NonPublic | BindingFlags.Static)
                .GetValue(null);
            foreach (Type type in typeof(ProjectClass).Assembly.GetTypes())
            {
                if (type.IsClass && type.IsImport && Classes.TryGetValue(type.GUID, out Func<object> create))
                {
                    lock (callbacks.SyncRoot)
                    {
                        callbacks[type] = new ObjectCreationDelegate(aggregator => Marshal.GetIUnknownForObject(create()));
                    }
                }
            }
        }

        public static int Main(string[] args)
        {
            if (args.Length == 0)
            {
                Console.Error.WriteLine("usage: NordaNexEngine.exe <program.exe> [arguments]");
                return 2;
            }
            Serve();
            // The program's folder serves what it depends on, whatever version its references name,
            // as its own configuration's binding redirects would.
            string folder = Path.GetDirectoryName(Path.GetFullPath(args[0]));
            AppDomain.CurrentDomain.AssemblyResolve += (sender, e) =>
            {
                string file = Path.Combine(folder, new AssemblyName(e.Name).Name + ".dll");
                return File.Exists(file) ? Assembly.LoadFrom(file) : null;
            };
            return AppDomain.CurrentDomain.ExecuteAssembly(args[0], args.Skip(1).ToArray());
        }
    }
}
