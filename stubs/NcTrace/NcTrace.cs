// Stand-in for NcTrace.exe, the outside program that reads trace data from the CNC machine into the
// file named by its one argument and tells by its exit code which trace it was (1: M32, else MT640).
// It writes the file NCTRACE_SAMPLE names, or else a small fixed trace (a program as the machine
// sends it, with its tape codes), and exits with NCTRACE_EXITCODE (1 when unset).
using System;
using System.IO;

static class NcTrace
{
    const string Sample = "\0\0\x12%\r\nO1000(TRACE)\r\nG21\r\nT01 M06\r\nM30\r\n%\x14\0\0";

    static int Main(string[] args)
    {
        string sample = Environment.GetEnvironmentVariable("NCTRACE_SAMPLE");
        if (string.IsNullOrEmpty(sample)) File.WriteAllText(args[0], Sample);
        else File.Copy(sample, args[0], true);
        return int.TryParse(Environment.GetEnvironmentVariable("NCTRACE_EXITCODE"), out int code) ? code : 1;
    }
}
