// Stand-in for Download.exe, the separate program that downloads data from the EDM instrument.
// The start menu (EzPlot7/_9/frmEzSave.vb callDownload) starts it as "Download.exe /C=<EzTrends.exe>"
// and ends. There is no instrument here, so it downloads nothing, says so, and when it finishes it
// starts the program named after /C= again, as that caller's comment says. Without /C= it just ends.
using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Windows.Forms;

static class Download
{
    static void Main(string[] args)
    {
        Tell("No EDM instrument is connected: nothing was downloaded.");
        // The path after /C= is not quoted by the caller, so it may have been split at spaces.
        string line = string.Join(" ", args);
        int at = line.IndexOf("/C=", StringComparison.OrdinalIgnoreCase);
        if (at < 0) return;
        string program = line.Substring(at + 3).Trim().Trim('"');
        try
        {
            Process.Start(program);
        }
        catch (Win32Exception)
        {
            // A .exe that the system cannot start by itself is a Mono program.
            Process.Start("mono", "\"" + program + "\"");
        }
    }

    static void Tell(string text)
    {
        Console.WriteLine(text);
        try { MessageBox.Show(text, "Download"); }
        catch (Exception) { } // no display: the console line is the message
    }
}
