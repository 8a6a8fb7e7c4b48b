using System;

namespace Telvolia.SeltaVia.Hybrid.Printer.Plugin
{
    /// <summary>
    /// Start of Telvolia.Printer.Plugin.exe: hands the command line to Main.Run on this STA thread.
    /// </summary>
    static class Program
    {
        [STAThread]
        static void Main(string[] args)
        {
            Plugin.Main.Run(args);
        }
    }
}
