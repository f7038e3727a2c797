/*
 * Runs the built program as a separate dotnet process against a loopback port and checks what it
 * sent and logged. One test accepts the connection and compares the received bytes; the other
 * stops the listener first so the connection is refused.
 */
using System;
using System.Diagnostics;
using System.IO;
using System.Net;
using System.Net.Sockets;
using Xunit;

public class SendTests
{
    /// <summary>
    /// Both tests read this shared log and use Contains checks, so they match text anywhere in the
    /// file.
    /// </summary>
    static readonly string LogFile = Path.Combine(AppContext.BaseDirectory, "AlveviaLog.txt");

    // Starts the built program, as a user would, with the file, the server and the port.
    static Process Start(string file, int port)
    {
        var info = new ProcessStartInfo("dotnet") { UseShellExecute = false };
        // Arguments go in this order: program path, file, server, port.
        foreach (var arg in new[] { Path.Combine(AppContext.BaseDirectory, "part.dll"), file, "127.0.0.1", port.ToString() })
            info.ArgumentList.Add(arg);
        return Process.Start(info);
    }

    [Fact]
    public void Send_DeliversTheFileBytesAndLogsEachStep()
    {
        string file = Path.GetTempFileName();
        byte[] bytes = new byte[70000];
        // Seed 1 makes the content repeatable; its length, 70000, is the size both log checks
        // expect.
        new Random(1).NextBytes(bytes);
        File.WriteAllBytes(file, bytes);
        // Port 0 lets the system pick a free port, which is read back when the program starts.
        var listener = new TcpListener(IPAddress.Loopback, 0);
        listener.Start();
        try
        {
            using var program = Start(file, ((IPEndPoint)listener.LocalEndpoint).Port);
            using var received = new MemoryStream();
            // CopyTo returns only once the program closes its side, so received then holds the
            // whole payload.
            using (var client = listener.AcceptTcpClient())
                client.GetStream().CopyTo(received);
            Assert.True(program.WaitForExit(30000));
            Assert.Equal(bytes, received.ToArray());
            string log = File.ReadAllText(LogFile);
            Assert.Contains("read file  " + file + " and it's of size 70000", log);
            Assert.Contains("Fisnhed writing to socket 70000 bytes", log);
            Assert.Contains("Closed socket", log);
        }
        finally
        {
            listener.Stop();
            File.Delete(file);
        }
    }

    [Fact]
    public void Send_WhenRefused_LogsTheErrorAndClosesTheSocket()
    {
        string file = Path.GetTempFileName();
        var listener = new TcpListener(IPAddress.Loopback, 0);
        listener.Start();
        int port = ((IPEndPoint)listener.LocalEndpoint).Port;
        // With the listener stopped, nothing listens on that port, so the program's connect
        // attempt is refused.
        listener.Stop();
        try
        {
            using var program = Start(file, port);
            Assert.True(program.WaitForExit(30000));
            string log = File.ReadAllText(LogFile);
            Assert.Contains("We got an error", log);
            Assert.Contains("Closed socket", log);
            Assert.DoesNotContain("Was able to open socket", log);
        }
        finally
        {
            File.Delete(file);
        }
    }
}
