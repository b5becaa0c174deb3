using System;
using System.CodeDom.Compiler;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Threading;
using Microsoft.CSharp;
using Xunit;

namespace updater.Tests
{
    // Runs updater.exe as DreamNote starts it (mono, MONO_IOMAP=all, updater.ini in HOME = Personal)
    // and presses OK on its message boxes with xdotool. Needs DISPLAY (xvfb-run) and xdotool.
    public class UpdaterTests : IDisposable
    {
        readonly string root = Path.Combine(Path.GetTempPath(), "updater-test-" + Guid.NewGuid().ToString("N"));
        readonly string home;
        Process updater;

        public UpdaterTests()
        {
            home = Path.Combine(root, "docs");
            Directory.CreateDirectory(home);
        }

        public void Dispose()
        {
            if (updater != null && !updater.HasExited) updater.Kill();
            Directory.Delete(root, true);
        }

        [Fact]
        public void DownloadsStartsTheFileAndRemovesTheIni()
        {
            string program = Path.Combine(root, "marker.exe");
            var options = new CompilerParameters { GenerateExecutable = true, OutputAssembly = program };
            var compiled = new CSharpCodeProvider().CompileAssemblyFromSource(options,
                "class M { static void Main() { System.IO.File.WriteAllText(System.Environment.GetEnvironmentVariable(\"HOME\") + \"/started\", \"\"); } }");
            Assert.False(compiled.Errors.HasErrors);
            int port = FreePort();
            var listener = new HttpListener();
            listener.Prefixes.Add("http://localhost:" + port + "/");
            listener.Start();
            listener.BeginGetContext(ar =>
            {
                var context = listener.EndGetContext(ar);
                byte[] bytes = File.ReadAllBytes(program);
                context.Response.ContentLength64 = bytes.Length;
                context.Response.OutputStream.Write(bytes, 0, bytes.Length);
                context.Response.Close();
            }, null);

            Start("exe=DreamNoteUpdate.exe\nurl=http://localhost:" + port + "/DreamNoteUpdate.exe\nmsg=Please wait\ntext=Downloading");
            Answer("메세지");
            Ends();
            listener.Close();

            Assert.Equal(File.ReadAllBytes(program), File.ReadAllBytes(Path.Combine(home, "DreamNoteUpdate.exe")));
            Assert.False(File.Exists(Path.Combine(home, "updater.ini")));
            for (int i = 0; i < 50 && !File.Exists(Path.Combine(home, "started")); i++) Thread.Sleep(200);
            Assert.True(File.Exists(Path.Combine(home, "started")), "the downloaded program was not started");
        }

        [Theory]
        [InlineData("exe=x.exe\nmsg=Please wait\ntext=Downloading")]
        [InlineData("exe=..\\x.exe\nurl=http://localhost:1/x.exe\nmsg=Please wait\ntext=Downloading")]
        public void RefusesMissingOrUnsafeValues(string ini)
        {
            Start(ini);
            Answer("정보 오류");
            Ends();
            Assert.Equal(new[] { home }, Directory.GetFileSystemEntries(root));
            Assert.Equal(new[] { Path.Combine(home, "updater.ini") }, Directory.GetFileSystemEntries(home));
        }

        [Fact]
        public void SaysSoWhenTheDownloadFails()
        {
            Start("exe=DreamNoteUpdate.exe\nurl=http://localhost:" + FreePort() + "/DreamNoteUpdate.exe\nmsg=Please wait\ntext=Downloading");
            Answer("메세지");
            Answer("알림");
            Ends();
            Assert.True(File.Exists(Path.Combine(home, "updater.ini")));
        }

        void Start(string ini)
        {
            File.WriteAllText(Path.Combine(home, "updater.ini"), ini.Replace("\n", "\r\n"));
            var start = new ProcessStartInfo("mono", "\"" + Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "updater.exe") + "\"") { UseShellExecute = false };
            start.EnvironmentVariables["HOME"] = home;
            start.EnvironmentVariables["MONO_IOMAP"] = "all";
            updater = Process.Start(start);
        }

        void Ends()
        {
            Assert.True(updater.WaitForExit(30000), "the updater did not end");
        }

        // Waits for the message box with this title, then presses Return on its OK button until it closes.
        static void Answer(string title)
        {
            for (int i = 0; i < 100 && !Titles().Contains(title); i++) Thread.Sleep(300);
            Assert.Contains(title, Titles());
            for (int i = 0; i < 20 && Titles().Contains(title); i++)
            {
                Xdotool("search --name ^OK$ windowfocus %1 key Return");
                Thread.Sleep(500);
            }
            Assert.DoesNotContain(title, Titles());
        }

        static string[] Titles()
        {
            return Xdotool("search --name . getwindowname %@").Split('\n');
        }

        static string Xdotool(string arguments)
        {
            var p = Process.Start(new ProcessStartInfo("xdotool", arguments) { UseShellExecute = false, RedirectStandardOutput = true, RedirectStandardError = true });
            string output = p.StandardOutput.ReadToEnd();
            p.WaitForExit();
            return output;
        }

        static int FreePort()
        {
            var l = new TcpListener(IPAddress.Loopback, 0);
            l.Start();
            int port = ((IPEndPoint)l.LocalEndpoint).Port;
            l.Stop();
            return port;
        }
    }
}
