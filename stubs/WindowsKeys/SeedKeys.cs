// Stand-in for registry keys that every Windows installation holds and Mono's emulated registry starts without:
// Session Manager's BootDir, the user's TEMP and TMP variables, and the names and icons (DefaultIcon) of the five
// desktop items. Each value is written only where it is missing. The folders are made under the user's home, never a
// system folder (moving one copies its tree and deletes the source); the icons are the blank placeholder blank.ico.
using System;
using System.IO;
using Microsoft.Win32;

static class SeedKeys
{
    static void Main()
    {
        string windows = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "Windows");
        Seed(Registry.LocalMachine, @"SYSTEM\CurrentControlSet\Control\Session Manager", "BootDir", Folder(windows, "Boot"));
        Seed(Registry.CurrentUser, "Environment", "TEMP", Folder(windows, "Temp"));
        Seed(Registry.CurrentUser, "Environment", "TMP", Folder(windows, "Tmp"));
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
            Seed(Registry.ClassesRoot, @"CLSID\" + item[0], "", item[1]);
            Seed(Registry.ClassesRoot, @"CLSID\" + item[0] + @"\DefaultIcon", "", icon);
        }
    }

    static string Folder(string parent, string name)
    {
        return Directory.CreateDirectory(Path.Combine(parent, name)).FullName;
    }

    static void Seed(RegistryKey hive, string key, string name, string value)
    {
        using (RegistryKey k = hive.CreateSubKey(key))
            if (k.GetValue(name) == null) k.SetValue(name, value);
    }
}
