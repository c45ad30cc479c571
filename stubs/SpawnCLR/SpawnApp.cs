// Stand-in: replacement of the SpawnCLR library. SpawnApp starts a console program with
// redirected standard input and output, writes text to it and hands back the lines it prints.
using System;
using System.Collections.Concurrent;
using System.Diagnostics;
using System.IO;

namespace SpawnCLR {
    public class SpawnApp : IDisposable {
        private Process process;
        private readonly ConcurrentQueue<string> lines = new ConcurrentQueue<string>();

        // commandLine is "<program> <arguments>"; the program's path may be written with '\'.
        public bool Launch(string commandLine, string workingDirectory) {
            string program = commandLine, arguments = "";
            int end = commandLine.IndexOf(".exe", StringComparison.OrdinalIgnoreCase);
            if (end >= 0) {
                program = commandLine.Substring(0, end + 4);
                arguments = commandLine.Substring(end + 4).Trim();
            }
            if (Path.DirectorySeparatorChar != '\\') program = program.Replace('\\', Path.DirectorySeparatorChar);
            ProcessStartInfo info = new ProcessStartInfo(program, arguments);
            info.WorkingDirectory = workingDirectory;
            info.UseShellExecute = false;
            info.CreateNoWindow = true;
            info.RedirectStandardInput = true;
            info.RedirectStandardOutput = true;
            process = new Process();
            process.StartInfo = info;
            process.OutputDataReceived += (sender, e) => { if (e.Data != null) lines.Enqueue(e.Data); };
            process.Start();
            process.BeginOutputReadLine();
            return true;
        }

        public bool IsValid {
            get {
                try { return process != null && !process.HasExited; } catch (InvalidOperationException) { return false; }
            }
        }

        public bool Write(string text) {
            if (!IsValid) return false;
            try {
                process.StandardInput.Write(text);
                process.StandardInput.Flush();
                return true;
            } catch (IOException) {
                return false;
            }
        }

        // The next line the program printed; noData when none is waiting, invalid once the
        // program has ended and every line has been handed back.
        public string GetNextLine(string noData, string invalid) {
            string line;
            if (lines.TryDequeue(out line)) return line;
            return IsValid ? noData : invalid;
        }

        public void Dispose() {
            if (process == null) return;
            try {
                if (!process.HasExited) {
                    process.StandardInput.Close();
                    if (!process.WaitForExit(2000)) process.Kill();
                }
            } catch (Exception) {
            }
            process.Dispose();
            process = null;
        }
    }
}
