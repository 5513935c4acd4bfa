// Stands in for the CAD host program (AutoCAD itself): it opens the drawing named on its command line (the
// stand-in's text format), loads the plug-in assemblies named there as the host loads them (Initialize of the
// extension application, CommandMethod commands, Application.Idle once), then reads standard input line by line:
// a command name runs that command, the other lines answer the command's prompts. End of input ends the run.
//
//   mono AcHost.exe [--echo] [--no-dialogs] [plugin.dll ...] [drawing.dwg]
using System;
using System.IO;
using System.Linq;
using AcStandIn;

namespace AcHost
{
    static class Program
    {
        [STAThread]
        static int Main(string[] args)
        {
            var plugins = args.Where(a => !a.StartsWith("--") && (a.EndsWith(".dll", StringComparison.OrdinalIgnoreCase) || a.EndsWith(".exe", StringComparison.OrdinalIgnoreCase))).ToList();
            var drawings = args.Where(a => !a.StartsWith("--") && !plugins.Contains(a)).ToList();
            HostSession.EchoInput = args.Contains("--echo");
            HostSession.NoDialogs = args.Contains("--no-dialogs")
                || (Environment.OSVersion.Platform == PlatformID.Unix && string.IsNullOrEmpty(Environment.GetEnvironmentVariable("DISPLAY")));
            if (!HostSession.NoDialogs) System.Windows.Forms.Application.EnableVisualStyles();

            if (!HostSession.NoDialogs)
            {
                // input is read on a side thread so that open (modeless) windows keep working while the host waits
                var lines = new System.Collections.Concurrent.BlockingCollection<string>();
                var reader = new System.Threading.Thread(() => { string l; while ((l = Console.In.ReadLine()) != null) lines.Add(l); lines.CompleteAdding(); }) { IsBackground = true };
                reader.Start();
                HostSession.LineReader = () =>
                {
                    // a window that the command closed leaves the screen when messages are next pumped
                    if (System.Windows.Forms.Application.OpenForms.Count == 0) System.Windows.Forms.Application.DoEvents();
                    for (; ; )
                    {
                        if (HostSession.InputQueued) return "";   // what a window sent runs before the next line, as typed
                        if (lines.TryTake(out var l, 20)) return l;
                        if (lines.IsCompleted) return null;
                        if (System.Windows.Forms.Application.OpenForms.Count > 0) System.Windows.Forms.Application.DoEvents();
                    }
                };
            }
            HostSession.Write("CAD host stand-in " + Autodesk.AutoCAD.ApplicationServices.Core.Application.Version + "\n");
            try
            {
                if (drawings.Count > 0) foreach (var d in drawings) HostSession.OpenDrawing(d);
                else HostSession.NewDrawing();
            }
            catch (Exception e) { HostSession.Write("Cannot open drawing: " + e.Message + "\n"); return 2; }

            foreach (var p in plugins)
            {
                try { HostSession.LoadExtension(p); }
                catch (Exception e)
                {
                    var x = e is System.Reflection.TargetInvocationException && e.InnerException != null ? e.InnerException : e;
                    HostSession.Write("\nCannot load " + p + ": " + x.GetType().Name + ": " + x.Message + "\n");
                    if (Environment.GetEnvironmentVariable("ACHOST_TRACE") == "1") HostSession.Write(x + "\n");
                }
            }
            HostSession.RaiseIdle();

            while (HostSession.Step()) { }

            foreach (var app in HostSession.Applications.AsEnumerable().Reverse())
            {
                try { app.Terminate(); } catch (Exception e) { HostSession.Write("\n" + e.Message + "\n"); }
            }
            HostSession.Write("\n");
            return 0;
        }
    }
}
