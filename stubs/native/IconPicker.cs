// Stand-in for the shell's icon picker dialog (shell32 #62, PickIconDlg), which these machines lack. libwinstub.so's
// PickIconDlg calls Pick on the program's own thread: a plain dialog where the user chooses a file (.ico, .exe, .dll,
// .png ...) and an icon index. OK writes the chosen file and index back into the caller's buffers and returns 1;
// Cancel leaves them as they were and returns 0.
using System;
using System.Runtime.InteropServices;
using System.Windows.Forms;

public class IconPicker : Form
{
    private readonly TextBox file = new TextBox { Left = 12, Top = 12, Width = 300 };
    private readonly NumericUpDown index = new NumericUpDown { Left = 12, Top = 44, Width = 80, Maximum = 9999 };

    private IconPicker(string location, int iconIndex)
    {
        Text = "Change Icon";
        FormBorderStyle = FormBorderStyle.FixedDialog;
        StartPosition = FormStartPosition.CenterScreen;
        ClientSize = new System.Drawing.Size(410, 110);
        MinimizeBox = MaximizeBox = ShowInTaskbar = false;
        file.Text = location;
        index.Value = Math.Max(0, iconIndex);
        var browse = new Button { Text = "Browse...", Left = 320, Top = 10, Width = 80 };
        browse.Click += (s, e) =>
        {
            using (var dialog = new OpenFileDialog { Filter = "Icon files|*.ico;*.exe;*.dll;*.png;*.bmp|All files|*.*", FileName = file.Text })
                if (dialog.ShowDialog(this) == DialogResult.OK) file.Text = dialog.FileName;
        };
        var ok = new Button { Text = "OK", Left = 230, Top = 76, Width = 80, DialogResult = DialogResult.OK };
        var cancel = new Button { Text = "Cancel", Left = 320, Top = 76, Width = 80, DialogResult = DialogResult.Cancel };
        Controls.AddRange(new Control[] { file, browse, new Label { Text = "Icon index", Left = 100, Top = 47, AutoSize = true }, index, ok, cancel });
        AcceptButton = ok;
        CancelButton = cancel;
    }

    /// <summary>Shows the picker for the location in path (UTF-16, size characters) and *iconIndex; 1 when chosen.</summary>
    public static int Pick(IntPtr path, int size, IntPtr iconIndex)
    {
        using (var picker = new IconPicker(Marshal.PtrToStringUni(path), Marshal.ReadInt32(iconIndex)))
        {
            if (picker.ShowDialog() != DialogResult.OK || picker.file.Text == "" || picker.file.Text.Length >= size) return 0;
            var chosen = (picker.file.Text + "\0").ToCharArray();
            Marshal.Copy(chosen, 0, path, chosen.Length);
            Marshal.WriteInt32(iconIndex, (int)picker.index.Value);
            return 1;
        }
    }
}
