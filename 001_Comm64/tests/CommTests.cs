/*
 * Runs Comm against a device played on the far end of a socat pseudo-terminal pair, with the port
 * number and settings fixed in the constructor. xUnit builds a new instance for every test, so
 * each test gets its own pair and its own closed Comm. Each test opens the port itself, and
 * Dispose closes it before killing socat. Send writes the device's bytes by opening the far end
 * afresh on each call. Bytes arrive asynchronously through Comm's reader thread, so the tests poll
 * with WaitFor instead of reading at once.
 */
using System;
using System.Diagnostics;
using System.IO;
using System.Threading;
using Comm64;
using Xunit;

// Through a real pseudo-terminal pair (stubs/serial/pty-pair.sh): Comm64 opens /dev/ttyS41, the test
// plays the device on the far end. Needs socat, and LD_PRELOAD with the modem-line shim.
public class CommTests : IDisposable
{
	const int Port = 41;
	const string Far = "/tmp/comm64-far";
	readonly Process socat;
	readonly Comm comm = new Comm();

	public CommTests()
	{
		string script = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../../stubs/serial/pty-pair.sh"));
		Process p = Process.Start(new ProcessStartInfo("bash", "\"" + script + "\" " + Port + " " + Far) { UseShellExecute = false, RedirectStandardOutput = true });
		string line = p.StandardOutput.ReadLine();
		// The pair script's first output line ends in the socat process id after its last '=';
		// Dispose kills that process.
		socat = Process.GetProcessById(int.Parse(line.Substring(line.LastIndexOf('=') + 1)));
		comm.Settings = "115200,n,8,1";
		// The port is still closed here, so setting CommPort only records the number.
		comm.CommPort = Port;
	}

	public void Dispose()
	{
		comm.PortOpen = false;
		try { socat.Kill(); } catch (Exception) { }
	}

	static void Send(byte[] data)
	{
		using (FileStream f = new FileStream(Far, FileMode.Open, FileAccess.Write)) f.Write(data, 0, data.Length);
	}

	static bool WaitFor(Func<bool> ok)
	{
		// Polls every 10 ms for up to 200 tries, about two seconds, then checks once more so that
		// a condition met during the last sleep still counts.
		for (int i = 0; i < 200 && !ok(); i++) Thread.Sleep(10);
		return ok();
	}

	[Fact]
	public void BytesFromTheDeviceArriveUnchangedAndReadBytesLeavesTheRest()
	{
		comm.PortOpen = true;
		Send(new byte[] { 0x00, 0x80, 0xFF, 0x41, 0x0A });
		Assert.True(WaitFor(() => comm.InBufferCount == 5));
		Assert.Equal(new byte[] { 0x00, 0x80, 0xFF }, comm.readBytes(3));
		Assert.Equal(2, comm.InBufferCount);
		Assert.Equal(new byte[] { 0x41, 0x0A }, comm.readBytes(10));
	}

	[Fact]
	public void OnCommFiresWithReceiveAtTheThresholdAndAgainForLaterBytes()
	{
		int events = 0;
		// With no ParentForm the event runs on Comm's reader thread, so the counter is raised with
		// Interlocked.
		comm.OnComm += () => { if (comm.CommEvent == COMMEVENTS.comEvReceive && comm.InBufferCount >= 3) Interlocked.Increment(ref events); };
		comm.rThreshold = 3;
		comm.PortOpen = true;
		Send(new byte[] { 1, 2 });
		// Gives a wrongly raised event time to arrive before asserting that none came for two
		// bytes, below the threshold of 3.
		Thread.Sleep(200);
		Assert.Equal(0, events);
		Send(new byte[] { 3 });
		Assert.True(WaitFor(() => events == 1));
		// Nothing has been read, so the buffer now holds 4 bytes, still at or above 3, and the
		// fourth byte raises the event again.
		Send(new byte[] { 4 });
		Assert.True(WaitFor(() => events == 2));
	}

	[Fact]
	public void SettingInBufferCountToZeroDropsWhatIsBuffered()
	{
		comm.PortOpen = true;
		Send(new byte[] { 9, 9, 9 });
		Assert.True(WaitFor(() => comm.InBufferCount == 3));
		comm.InBufferCount = 0;
		Assert.Equal(0, comm.InBufferCount);
	}

	[Fact]
	public void ThePortClosesAndReopensAndKeepsItsNumber()
	{
		comm.PortOpen = true;
		// Setting the number the port already has returns at once, so the port is neither closed
		// nor reopened.
		comm.CommPort = Port;
		Assert.True(comm.PortOpen);
		comm.PortOpen = false;
		Assert.False(comm.PortOpen);
		comm.PortOpen = true;
		comm.writeBytes(new byte[] { 0x76, 0xFE });
		using (FileStream f = new FileStream(Far, FileMode.Open, FileAccess.Read))
		{
			byte[] got = new byte[2];
			// A read from the far end may return fewer bytes than asked, so it loops until both
			// have come.
			int n = 0;
			while (n < 2) n += f.Read(got, n, 2 - n);
			Assert.Equal(new byte[] { 0x76, 0xFE }, got);
		}
	}

	[Fact]
	public void AProgramHoldingAnOpenPortStillEnds()
	{
		// a program of its own (Mono's C# shell) opens the port, lets the reader start, then ends as End does
		string program = "var c = new Comm64.Comm(); c.Settings = \\\"115200,n,8,1\\\"; c.CommPort = " + Port +
			"; c.PortOpen = true; System.Threading.Thread.Sleep(300); System.Environment.Exit(0);";
		using (Process p = Process.Start(new ProcessStartInfo("csharp", "-r:\"" + typeof(Comm).Assembly.Location + "\" -e \"" + program + "\"") { UseShellExecute = false }))
		{
			// Gives the program ten seconds to end; Comm closes an open port in its ProcessExit
			// handler, so Environment.Exit can finish.
			bool ended = p.WaitForExit(10000);
			if (!ended) p.Kill();
			Assert.True(ended);
			Assert.Equal(0, p.ExitCode);
		}
	}
}
