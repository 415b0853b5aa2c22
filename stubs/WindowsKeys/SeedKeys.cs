// Stand-in for what every Windows installation holds and Mono's emulated registry and a Linux logon start without:
// Session Manager's BootDir, the user's TEMP and TMP variables, and the names and icons (DefaultIcon) of the five
// desktop items, each written only where it is missing, with the folder it names made only then; then it prints, as
// shell assignments for the start to take, the variables a Windows logon gives every process: TEMP and TMP as
// HKCU\Environment holds them, windir and SystemDrive (folders it makes, holding Temp and $Recycle.Bin), and
// PROCESSOR_IDENTIFIER read from /proc/cpuinfo. The folders are made under the user's home, never a system folder
// (moving one copies its tree and deletes the source); the icons are the blank placeholder blank.ico.
using System;
using System.Collections.Generic;
using System.IO;
using Microsoft.Win32;

static class SeedKeys
{
    static void Main()
    {
        string windows = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "Windows");
        Seed(Registry.LocalMachine, @"SYSTEM\CurrentControlSet\Control\Session Manager", "BootDir", () => Folder(windows, "Boot"));
        string temp = Seed(Registry.CurrentUser, "Environment", "TEMP", () => Folder(windows, "Temp"));
        string tmp = Seed(Registry.CurrentUser, "Environment", "TMP", () => Folder(windows, "Tmp"));
        string icon = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "blank.ico") + ",0";
        string[][] items =
        {
            new[] { "{20D04FE0-3AEA-1069-A2D8-08002B30309D}", "Computer" },
            new[] { "{645FF040-5081-101B-9F08-00AA002F954E}", "Recycle Bin" },
            new[] { "{F02C1A0D-BE21-4350-88B0-7367FC96EF3C}", "Network" },
            new[] { "{59031a47-3f72-44a7-89c5-5595fe6b30ee}", "User's Files" },
            new[] { "{5399E694-6CE5-4D6C-8FCE-1D8870FDCBA0}", "Control Panel" },
        };
        foreach (string[] item in items)
        {
            Seed(Registry.ClassesRoot, @"CLSID\" + item[0], "", () => item[1]);
            Seed(Registry.ClassesRoot, @"CLSID\" + item[0] + @"\DefaultIcon", "", () => icon);
        }
        Folder(windows, "$Recycle.Bin");
        string windir = Folder(windows, "Windows");
        Folder(windir, "Temp");
        Print("TEMP", temp);
        Print("TMP", tmp);
        Print("windir", windir);
        Print("SystemDrive", windows);
        Print("PROCESSOR_IDENTIFIER", ProcessorIdentifier());
    }

    /// <summary>The first processor of /proc/cpuinfo as Windows names it ("AMD64 Family 23 Model 1 Stepping 2, AuthenticAMD")</summary>
    static string ProcessorIdentifier()
    {
        var cpu = new Dictionary<string, string>();
        foreach (string line in File.ReadLines("/proc/cpuinfo"))
        {
            if (line.Trim().Length == 0) break;
            int colon = line.IndexOf(':');
            if (colon > 0) cpu[line.Substring(0, colon).Trim()] = line.Substring(colon + 1).Trim();
        }
        string vendor;
        if (!cpu.TryGetValue("vendor_id", out vendor)) return cpu.ContainsKey("model name") ? cpu["model name"] : "";
        return (vendor == "GenuineIntel" ? "Intel64" : "AMD64") + " Family " + cpu["cpu family"] + " Model " + cpu["model"]
            + " Stepping " + cpu["stepping"] + ", " + vendor;
    }

    static void Print(string name, string value)
    {
        Console.WriteLine("export " + name + "='" + value.Replace("'", "'\\''") + "'");
    }

    static string Folder(string parent, string name)
    {
        return Directory.CreateDirectory(Path.Combine(parent, name)).FullName;
    }

    /// <summary>Writes the value only where it is missing; returns the value now held</summary>
    static string Seed(RegistryKey hive, string key, string name, Func<string> value)
    {
        using (RegistryKey k = hive.CreateSubKey(key))
        {
            if (k.GetValue(name) == null) k.SetValue(name, value());
            return k.GetValue(name).ToString();
        }
    }
}
