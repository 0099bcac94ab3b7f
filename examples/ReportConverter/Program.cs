// Converts an old report pair outside Visual Studio: ReportConverter.exe <report.rpx> <report.cs|report.vb>
using System;
using System.Collections;
using System.IO;
using DataDynamics.ActiveReports.Converter;

static class Program
{
    static int Main(string[] args)
    {
        // Exit codes are 2 for wrong usage, 1 when the conversion reports an error and 0 on
        // success.
        if (args.Length != 2)
        {
            Console.Error.WriteLine("usage: ReportConverter <report.rpx> <report.cs|report.vb>");
            return 2;
        }
        // The second path's extension, compared case-insensitively, picks the language: report.VB
        // gives a VBReport, while .cs, any other extension or none gives a CSharpReport. Both
        // paths are made absolute first.
        Report report = Path.GetExtension(args[1]).Equals(".vb", StringComparison.OrdinalIgnoreCase)
            ? (Report)new VBReport(Path.GetFullPath(args[0]), Path.GetFullPath(args[1]))
            : new CSharpReport(Path.GetFullPath(args[0]), Path.GetFullPath(args[1]));
        ARReportConverter.Convert(new ArrayList { report });
        // The outcome is read from the report's Error after Convert returns, and null counts as
        // success.
        if (report.Error != null)
        {
            Console.Error.WriteLine(report.Error);
            return 1;
        }
        Console.WriteLine("Converted {0}: {1} and {2}", args[0], args[1], Path.ChangeExtension(args[1], ".resx"));
        return 0;
    }
}
