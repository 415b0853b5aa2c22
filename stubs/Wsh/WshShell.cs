// Stand-in for Windows Script Host's COM shortcut objects (ProgId WScript.Shell, IWshShortcut), which these machines
// lack. VB's CreateObject("WScript.Shell") finds WshShell by its ProgId here. A .lnk is written as a small text file
// ("key=value" lines: TargetPath, Arguments, WorkingDirectory, Description, IconLocation) that CreateShortcut reads back.
using System.Collections.Generic;
using System.IO;
using System.Runtime.InteropServices;

namespace IWshRuntimeLibrary
{
    public interface IWshShortcut
    {
        string TargetPath { get; set; }
        void Save();
    }

    [ProgId("WScript.Shell")]
    public class WshShell
    {
        /// <summary>The shortcut at a path: the one saved there, or a new empty one.</summary>
        public object CreateShortcut(string pathLink) { return new WshShortcut(pathLink); }
    }

    public class WshShortcut : IWshShortcut
    {
        private readonly Dictionary<string, string> values = new Dictionary<string, string>();

        public WshShortcut(string fullName)
        {
            FullName = fullName;
            if (!File.Exists(fullName)) return;
            foreach (var line in File.ReadAllLines(fullName))
            {
                int eq = line.IndexOf('=');
                if (eq > 0) values[line.Substring(0, eq)] = line.Substring(eq + 1);
            }
        }

        public string FullName { get; private set; }
        public string TargetPath { get { return Get("TargetPath"); } set { values["TargetPath"] = value; } }

        private string Get(string key) { string v; return values.TryGetValue(key, out v) ? v : ""; }

        /// <summary>Writes the shortcut file (its folder must exist, as with the shell's).</summary>
        public void Save()
        {
            var lines = new List<string>();
            foreach (var kv in values) lines.Add(kv.Key + "=" + kv.Value);
            File.WriteAllLines(FullName, lines.ToArray());
        }
    }
}
