/*
 * Starts child processes and captures their output in one shared helper. Static Start and
 * KillProcess launch or stop programs directly. The instance methods set a working folder, route
 * this process's console streams into Output.txt and Error.txt in that folder, check that the
 * target file exists, and then hand off to the two-argument StartProcess overload. WaitForExit
 * drains a redirected child's stdout and stderr into lists while it runs. All callers share the
 * single Instance, so each run replaces the folder and message lists left by the previous one.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Runtime.InteropServices;
using System.Diagnostics;
using quameVik.CoreFoundation;
using System.Threading;
using System.IO;
using System.Windows.Forms;

namespace quameVik.Android
{
    /// <summary>
    /// 管理子进程
    /// </summary>
    public partial class ProcessHelper
    {
        /// <summary>
        /// Both lists are replaced with new empty lists by the Setup*Stream methods, and stay null
        /// until one of them has run.
        /// </summary>
        private List<string> m_ErrorMessages;
        private List<string> m_OutputMessages;
        private string m_ExecutableFolder;
        /// <summary>
        /// Built once when the type is first used; every caller of Instance shares it and its
        /// fields.
        /// </summary>
        private static readonly ProcessHelper instance = new ProcessHelper();

        #region Kernel32 API Declaration

        [return: MarshalAs(UnmanagedType.Bool)]
        [DllImport("kernel32.dll", SetLastError = true)]
        static extern bool SetStdHandle(int nStdHandle, IntPtr hHandle);

        [DllImport("kernel32.dll", SetLastError = true)]
        static extern IntPtr CreateFile(
            string lpFileName,
            uint dwDesiredAccess,
            uint dwShareMode,
            IntPtr lpSecurityAttributes,
            uint dwCreationDisposition,
            uint dwFlagsAndAttributes,
            IntPtr hTemplateFile);

        #endregion

        #region Helper

        public static ProcessHelper Instance
        {
            get
            {
                return instance;
            }
        }

        /// <summary>
        /// With UseShellExecute false, the file is run as a program directly rather than opened
        /// through the shell, so fileName must name an executable.
        /// </summary>
        public static Process Start(string fileName)
        {
            var start = new ProcessStartInfo()
            {
                FileName = fileName,
                UseShellExecute = false
            };

            return Process.Start(start);
        }

        public static Process Start(string fileName, string args)
        {
            var start = new ProcessStartInfo()
            {
                Arguments = args,
                FileName = fileName,
                UseShellExecute = false
            };

            return Process.Start(start);
        }


        /// <summary>
        /// fileName is matched against process names, which carry no ".exe", and only the first
        /// match is handled. The process is first asked to close its main window and given one
        /// second. Kill then runs; if it throws, for example because the process has already
        /// exited, the error goes to AppDebug.Fail and is not rethrown.
        /// </summary>
        public static void KillProcess(string fileName)
        {
            var process = Process.GetProcessesByName(fileName)
                .FirstOrDefault();

            if (process != null)
            {
                process.CloseMainWindow();
                Thread.Sleep(1000);
                try
                {
                    process.Kill();
                }
                catch (Exception e)
                {
                    AppDebug.Fail("Kill Process {0} {1}!", fileName, e.Message);
                }
            }
        }

        #endregion

        public List<string> ErrorMessages
        {
            get
            {
                return m_ErrorMessages;
            }
        }

        public List<string> OutputMessages
        {
            get
            {
                return m_OutputMessages;
            }
        }

        /// <summary>
        /// Creates the file through Win32. If the handle is nonzero, it becomes the process-level
        /// standard handle with the given id, so native writes to that stream land in the file. The
        /// raw handle is returned, and nothing here closes it.
        /// </summary>
        private IntPtr CreateConsole(string folder, int stdHandle, string file)
        {
            var fh = CreateFile(
                    file,
                    0xC0000000,
                    0x02 | 0x01,
                    IntPtr.Zero,
                    0x02,
                    0,
                    IntPtr.Zero);

            if (fh != IntPtr.Zero)
            {
                SetStdHandle(stdHandle, fh);
            }

            return fh;
        }

        private void SetErrorConsole(string folder, string file)
        {
            ///因为在.NET中，STDOUT和STDERR分别用Console.Out和Console.Error属性表示，所以，重定向STDERR
            ///与重定向STDOUT的过程几乎完全相同，只是要把StandardOutput属性换为StandardError，把Console.Out属性换为Console.Error
            //使用TextWriter替换Standard Console，在主进程读取该流获取输出
            Console.Out.Dispose();
            StreamWriter sw = new StreamWriter(Path.Combine(folder, file));

            // AutoFlush pushes each write straight to the file, so its contents can be read while
            // this writer is still open.
            sw.AutoFlush = true;
            Console.SetError(sw);

            //Note: windows版本有问题，管道有长度限制，所以这里选择用文件进行重定向，解决该问题。
        }

        private void SetOutputConsole(string folder, string file)
        {
            ///因为在.NET中，STDOUT和STDERR分别用Console.Out和Console.Error属性表示，所以，重定向STDERR
            ///与重定向STDOUT的过程几乎完全相同，只是要把StandardOutput属性换为StandardError，把Console.Out属性换为Console.Error
            //使用TextWriter替换Standard Console，在主进程读取该流获取输出
            Console.Out.Dispose();
            StreamWriter sw = new StreamWriter(Path.Combine(folder, file));

            sw.AutoFlush = true;
            Console.SetOut(sw);

            //Note: windows版本有问题，管道有长度限制，所以这里选择用文件进行重定向，解决该问题。
        }

        /// <summary>
        /// 配置错误输出
        /// </summary>
        private void SetupErrorStream()
        {
            // cehck error file is existed
            var fileName = Path.Combine(this.m_ExecutableFolder, "Error.txt");
            Console.Error.Dispose();
            if (File.Exists(fileName))
            {
                File.Delete(fileName);
            }

            this.m_ErrorMessages = new List<string>();

            //Redict consle to StreamWriter
            SetErrorConsole(this.m_ExecutableFolder, "Error.txt");
        }
        /// <summary>
        /// 配置输出
        /// </summary>
        private void SetupOutputStream()
        {
            // cehck error file is existed
            var fileName = Path.Combine(this.m_ExecutableFolder, "Output.txt");
            if (File.Exists(fileName))
            {
                File.Delete(fileName);
            }

            this.m_OutputMessages = new List<string>();

            //Redict consle to StreamWriter
            SetOutputConsole(this.m_ExecutableFolder, "Output.txt");
        }

        /// <summary>
        /// Uses the application's startup folder as the working folder and passes no arguments.
        /// </summary>
        public ProcessStatusCode RunProcess(string fileName)
        {
            return this.StartProcess(fileName, null, Application.StartupPath);
        }

        /// <summary>
        /// Execute command.
        /// </summary>
        /// <param name="fileName"> Windows命令本身，"net"|"regsvr" </param>
        /// <param name="args">Windows命令参数列表，" start"|"\system2.dll /s"，命令之间要空格，命令分隔符/的前面要空格。 </param>
        /// <param name="executableFolder">进程的工作路径，可为Null。</param>
        /// <returns></returns>
        private ProcessStatusCode StartProcess(string fileName, string args, string executableFolder)
        {
            // A null executableFolder falls back to the AppDomain base directory.
            this.m_ExecutableFolder = AppDomain.CurrentDomain.BaseDirectory;
            if (executableFolder != null)
                this.m_ExecutableFolder = executableFolder;

            // ExitIfNotSet returns true on every call, so execution continues to the stream setup.
            if (!ExitIfNotSet())
            {
                return new ProcessStatusCode()
                {
                    Code = -1,
                    Message = "StartProcess exit"
                };
            }

            // Streams are redirected and the lists reset before the existence check, so even a
            // MissFile result leaves fresh, empty Output.txt and Error.txt.
            this.SetupErrorStream();
            this.SetupOutputStream();
            //判断文件是否存在
            if (!File.Exists(fileName))
            {
                return new ProcessStatusCode()
                {
                    Code = (int)ErrorCode.MissFile,
                    Message = string.Format("没有找到进程文件 {0}", fileName)
                };
            }
            return this.StartProcess(fileName, args);
        }

        /// <summary>
        /// Unlike the private three-argument overload, this sets no streams up. The message lists
        /// keep whatever an earlier setup left, or stay null.
        /// </summary>
        internal ProcessStatusCode StartProcessInFolder(string fileName, string args, string executableFolder)
        {
            this.m_ExecutableFolder = executableFolder;

            //判断文件是否存在
            if (!File.Exists(fileName))
            {
                return new ProcessStatusCode()
                {
                    Code = (int)ErrorCode.MissFile,
                    Message = string.Format("没有找到进程文件 {0}", fileName)
                };
            }
            return this.StartProcess(fileName, args);
        }

        internal ProcessStatusCode StartProcess(string fileName)
        {
            // Always uses the AppDomain base directory and passes null arguments.
            this.m_ExecutableFolder = AppDomain.CurrentDomain.BaseDirectory;
            //判断文件是否存在
            if (!File.Exists(fileName))
            {
                return new ProcessStatusCode()
                {
                    Code = (int)ErrorCode.MissFile,
                    Message = string.Format("没有找到进程文件 {0}", fileName)
                };
            }
            return this.StartProcess(fileName, null);
        }

        /// <summary>
        /// 等待进程结束
        /// </summary>
        /// <param name="proc"></param>
        /// <param name="errOutput"></param>
        /// <param name="stdOutput"></param>
        /// <param name="printOutput"></param>
        /// <returns></returns>
        private int WaitForExit(Process proc, List<string> errOutput, List<string> stdOutput, bool printOutput)
        {
            var outThread = new Thread(() =>
            {
                var line = String.Empty;

                while ((line = proc.StandardOutput.ReadLine()) != null)
                {
                    stdOutput.Add(line);
                }

            })
            { IsBackground = true };
            outThread.Start();

            var errThread = new Thread(() =>
            {
                var line = String.Empty;

                while ((line = proc.StandardError.ReadLine()) != null)
                {
                    errOutput.Add(line);
                }

            })
            { IsBackground = true };
            errThread.Start();

            // Both readers are joined after exit, so the lists hold every line up to end-of-stream
            // before ExitCode is returned.
            proc.WaitForExit();
            outThread.Join();
            errThread.Join();

            return proc.ExitCode;
        }

        internal static bool ExitIfNotSet()
        {
            return true;
        }
    }
}
