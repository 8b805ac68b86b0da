// Stand-in for EzUpdate.exe, the online update checker. The program starts it as
// "EzUpdate.exe /C /PROG=EzTrends /APP="EzTrends" /IDIR="<EzTrends.exe path>"" (Help > Check for
// Online Updates Now, in EzPlot7/_9/frmEzSave.vb and EzTrends/frmMain.vb). There is no update
// service, so it finds no update for the program named after /PROG= and says so.
using System;
using System.Windows.Forms;

static class EzUpdate
{
    static void Main(string[] args)
    {
        string prog = "the program";
        foreach (string a in args)
            if (a.StartsWith("/PROG=", StringComparison.OrdinalIgnoreCase)) prog = a.Substring(6);
        string text = "No update is available for " + prog + ".";
        Console.WriteLine(text);
        try { MessageBox.Show(text, "EzUpdate"); }
        catch (Exception) { } // no display: the console line is the message
    }
}
