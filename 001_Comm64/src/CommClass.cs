using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.IO.Ports;
using System.Threading;
using System.Windows.Forms;

namespace Comm64
{
	/// <summary>
	/// The serial-port control: MSComm-like properties over System.IO.Ports.SerialPort.
	/// A reader thread of its own fills the input buffer, and OnComm is raised on the
	/// ParentForm's thread with CommEvent = comEvReceive whenever bytes arrive and
	/// InBufferCount has reached rThreshold.
	/// </summary>
	public class Comm : Component
	{
		public delegate void OnCommEventHandler();
		public event OnCommEventHandler OnComm;

		public static Version dllVersion = typeof(Comm).Assembly.GetName().Version;

		private SerialPort port;
		private Thread reader;
		private volatile bool reading;
		private readonly List<byte> buffer = new List<byte>();
		private int commPort = 1;

		public string Settings = "9600,n,8,1";
		public FLOWTYPES Handshaking = FLOWTYPES.comNone;
		public int InBufferSize = 1024;
		public int OutBufferSize = 512;
		public int InputLen;
		public int rThreshold;
		public int sThreshold;
		public int RxTimeout;
		public int TxTimeout;
		public bool DTREnable = true;
		public bool RTSEnable;
		public bool EOFEnable;
		public byte EOFChar;
		public bool NullDisgard;
		public char ParityReplace = '?';
		public Form ParentForm;
		public int CommEvent;

		/// <summary>n opens COMn on Windows and /dev/ttySn elsewhere.</summary>
		public int CommPort
		{
			get { return commPort; }
			set
			{
				if (value == commPort) return;
				bool open = PortOpen;
				if (open) PortOpen = false;
				commPort = value;
				if (open) PortOpen = true;
			}
		}

		public static string PortName(int n)
		{
			return Environment.OSVersion.Platform == PlatformID.Win32NT ? "COM" + n : "/dev/ttyS" + n;
		}

		public bool PortOpen
		{
			get { return port != null && port.IsOpen; }
			set
			{
				if (value == PortOpen) return;
				if (value) Open(); else Close();
			}
		}

		private void Open()
		{
			string[] s = Settings.Split(',');
			Parity parity = Parity.None;
			switch (s.Length > 1 ? s[1].Trim().ToLower() : "n")
			{
				case "e": parity = Parity.Even; break;
				case "o": parity = Parity.Odd; break;
				case "m": parity = Parity.Mark; break;
				case "s": parity = Parity.Space; break;
			}
			port = new SerialPort(PortName(commPort), int.Parse(s[0].Trim()), parity,
				s.Length > 2 ? int.Parse(s[2].Trim()) : 8,
				s.Length > 3 && s[3].Trim() == "2" ? StopBits.Two : StopBits.One);
			switch (Handshaking)
			{
				case FLOWTYPES.comXonXoff: port.Handshake = Handshake.XOnXOff; break;
				case FLOWTYPES.comRTS: port.Handshake = Handshake.RequestToSend; break;
				case FLOWTYPES.comRTSXonXoff: port.Handshake = Handshake.RequestToSendXOnXOff; break;
			}
			port.DtrEnable = DTREnable;
			port.RtsEnable = RTSEnable && Handshaking != FLOWTYPES.comRTS && Handshaking != FLOWTYPES.comRTSXonXoff;
			port.ReadTimeout = 50;
			if (TxTimeout > 0) port.WriteTimeout = TxTimeout;
			try
			{
				port.Open();
			}
			catch (Exception ex)
			{
				port = null;
				throw new comPortOperationFailed(ex.Message);
			}
			lock (buffer) buffer.Clear();
			reading = true;
			reader = new Thread(ReadLoop);
			reader.IsBackground = true;
			reader.Start();
			AppDomain.CurrentDomain.ProcessExit += CloseOnExit;
		}

		// Mono's runtime does not end (End, Environment.Exit) while a SerialPort is open and read
		private void CloseOnExit(object sender, EventArgs e)
		{
			if (PortOpen) Close();
		}

		private void Close()
		{
			AppDomain.CurrentDomain.ProcessExit -= CloseOnExit;
			reading = false;
			if (reader != null && reader != Thread.CurrentThread) reader.Join(1000);
			reader = null;
			port.Close();
			port = null;
		}

		private void ReadLoop()
		{
			SerialPort p = port;
			byte[] chunk = new byte[4096];
			while (reading)
			{
				int n;
				try
				{
					n = p.BaseStream.Read(chunk, 0, chunk.Length);
				}
				catch (TimeoutException)
				{
					continue;
				}
				catch (Exception)
				{
					if (!reading) break;
					Thread.Sleep(10);
					continue;
				}
				if (n <= 0) continue;
				int count;
				lock (buffer)
				{
					for (int i = 0; i < n; i++)
					{
						if (NullDisgard && chunk[i] == 0) continue;
						buffer.Add(chunk[i]);
					}
					count = buffer.Count;
				}
				if (rThreshold > 0 && count >= rThreshold) Raise();
			}
		}

		private void Raise()
		{
			Form f = ParentForm;
			if (f == null)
				RaiseReceive();
			// a form without a window (not yet shown, or closed) has no thread to raise it on
			else if (f.IsHandleCreated && !f.IsDisposed)
			{
				try
				{
					f.BeginInvoke(new MethodInvoker(RaiseReceive));
				}
				catch (InvalidOperationException)
				{
				}
			}
		}

		private void RaiseReceive()
		{
			// one still queued when the port was closed is dropped
			if (!PortOpen) return;
			CommEvent = COMMEVENTS.comEvReceive;
			OnCommEventHandler h = OnComm;
			if (h != null) h();
		}

		/// <summary>Bytes waiting in the input buffer; setting it to 0 drops them.</summary>
		public int InBufferCount
		{
			get { lock (buffer) return buffer.Count; }
			set { if (value == 0) lock (buffer) buffer.Clear(); }
		}

		/// <summary>Takes count bytes (at most what is buffered) and leaves the rest.</summary>
		public byte[] readBytes(int count)
		{
			lock (buffer)
			{
				if (count > buffer.Count) count = buffer.Count;
				byte[] r = buffer.GetRange(0, count).ToArray();
				buffer.RemoveRange(0, count);
				return r;
			}
		}

		/// <summary>Sends the bytes as they are.</summary>
		public void writeBytes(byte[] data)
		{
			if (!PortOpen) throw new comPortIsNotOpen("port is not open");
			port.BaseStream.Write(data, 0, data.Length);
			port.BaseStream.Flush();
		}

		protected override void Dispose(bool disposing)
		{
			if (disposing && PortOpen) Close();
			base.Dispose(disposing);
		}
	}
}
