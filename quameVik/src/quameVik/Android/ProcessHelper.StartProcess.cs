using System.Collections.Generic;
using System.Diagnostics;

namespace quameVik.Android
{
    public partial class ProcessHelper
    {
        /// <summary>
        /// Runs the program in the working folder and waits for it; the code is its exit code and
        /// its output and error lines go to OutputMessages and ErrorMessages.
        /// </summary>
        private ProcessStatusCode StartProcess(string fileName, string args)
        {
            var start = new ProcessStartInfo(fileName, args ?? string.Empty)
            {
                UseShellExecute = false,
                CreateNoWindow = true,
                RedirectStandardOutput = true,
                RedirectStandardError = true,
                WorkingDirectory = this.m_ExecutableFolder
            };

            this.m_ErrorMessages ??= new List<string>();
            this.m_OutputMessages ??= new List<string>();
            using (var proc = Process.Start(start))
            {
                int code = WaitForExit(proc, this.m_ErrorMessages, this.m_OutputMessages, false);
                return new ProcessStatusCode { Code = code, Message = string.Join("\n", this.m_ErrorMessages) };
            }
        }
    }
}
