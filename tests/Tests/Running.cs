using System;
using System.Diagnostics;
using System.IO;
using System.Text;
using Xunit;

[assembly: CollectionBehavior(DisableTestParallelization = true)]

namespace Tests
{
    /// <summary>
    /// A program started under Mono the way its users start it, from the folder that holds it and its
    /// config files; it is killed on Dispose if it has not ended.
    /// </summary>
    sealed class Running : IDisposable
    {
        private readonly Process process;

        public Running(string exe)
        {
            ProcessStartInfo info = new ProcessStartInfo("mono", exe);
            info.WorkingDirectory = AppDomain.CurrentDomain.BaseDirectory;
            info.UseShellExecute = false;
            info.RedirectStandardInput = true;
            info.RedirectStandardOutput = true;
            process = Process.Start(info);
        }

        public static string Run(string exe, string input)
        {
            using (Running program = new Running(exe))
                return program.Finish(input);
        }

        /// <summary>
        /// Reads the output up to the line that holds the text, and gives all it read.
        /// </summary>
        public string ReadUntil(string text)
        {
            StringBuilder read = new StringBuilder();
            while (true)
            {
                var line = process.StandardOutput.ReadLineAsync();
                Assert.True(line.Wait(30000), "no output after: " + read);
                Assert.True(line.Result != null, "ended without \"" + text + "\": " + read);
                read.AppendLine(line.Result);
                if (line.Result.Contains(text))
                    return read.ToString();
            }
        }

        /// <summary>
        /// Types the input, and gives what the program prints until it ends with exit code 0.
        /// </summary>
        public string Finish(string input)
        {
            process.StandardInput.Write(input);
            process.StandardInput.Close();
            var output = process.StandardOutput.ReadToEndAsync();
            Assert.True(process.WaitForExit(30000), "still running");
            Assert.Equal(0, process.ExitCode);
            return output.Result;
        }

        public void Dispose()
        {
            if (!process.HasExited)
                process.Kill();
            process.Dispose();
        }
    }
}
