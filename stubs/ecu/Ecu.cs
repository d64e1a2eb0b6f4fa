// Stand-in for the ECU, the engine control unit these machines lack. It holds an ECU memory image
// and answers on its end of a socat pseudo-terminal pair (start.sh) every command ALVEMEXARM and the
// flash loader send, with replies computed from its memory, a simulated engine and the request:
//   v        version: "AlvatraARM3" + SW 7.70, HW 1.0, serial number, manufacture date (23 bytes)
//   d n c    live frame, 74 bytes, with the memory checksum in bytes 70-71
//   r A      1 byte + the 64 memory bytes at A + laskeCS of them
//   a n A .. n words written at A; 4-byte ack whose last byte is laskeCS of the words
//   x        end of a full write: the memory is kept in the memory file, if one was given
//   t/m A    datalog block A (units of 128 bytes): 'c' + 8 x 128 bytes with a byte between; 'd' at the end
//            (256 records of 16 bytes, the .dt2 layout, from the simulated engine)
//   u        datalog counter reset
//   gobl     into the bootloader: "a"; there v answers "AlvatraARMB" + 1.2,
//            w B + 64 bytes (1-byte ack laskeCS), c N + file checksum (2-byte count of blocks kept)
// usage: mono Ecu.exe <pty path> [memory file]
using System;
using System.Collections.Generic;
using System.IO;

class Ecu
{
	const int MemorySize = 16896;
	static readonly byte[] memory = new byte[MemorySize];
	static readonly List<byte> firmware = new List<byte>();
	static readonly List<byte> datalog = new List<byte>();
	static readonly DateTime started = DateTime.Now;
	static string memoryFile;
	static FileStream input, output;
	static bool bootloader;

	static void Main(string[] args)
	{
		memoryFile = args.Length > 1 ? args[1] : null;
		if (memoryFile != null && File.Exists(memoryFile)) Array.Copy(File.ReadAllBytes(memoryFile), memory, Math.Min(MemorySize, (int)new FileInfo(memoryFile).Length));
		for (int record = 0; record < 256; record++) datalog.AddRange(LogRecord(record * 0.1));
		// one stream each way: a stream that both reads and writes would send back what it had read ahead
		input = new FileStream(args[0], FileMode.Open, FileAccess.Read, FileShare.ReadWrite, 1);
		output = new FileStream(args[0], FileMode.Open, FileAccess.Write, FileShare.ReadWrite, 1);
		Console.WriteLine("ready");
		while (true) Answer(Next());
	}

	static byte Next()
	{
		int b = input.ReadByte();
		if (b < 0) Environment.Exit(0);
		return (byte)b;
	}

	static byte[] Take(int n)
	{
		byte[] data = new byte[n];
		for (int i = 0; i < n; i++) data[i] = Next();
		return data;
	}

	static int Word(byte[] data, int at) { return data[at] * 256 + data[at + 1]; }

	// the program's laskeCS: XOR of the bytes starting from 1
	static byte Cs(byte[] data, int from, int count)
	{
		byte x = 1;
		for (int i = from; i < from + count; i++) x ^= data[i];
		return x;
	}

	static void Send(params byte[][] parts)
	{
		var all = new List<byte>();
		foreach (byte[] p in parts) all.AddRange(p);
		output.Write(all.ToArray(), 0, all.Count);
		output.Flush();
	}

	static byte[] Text(string s)
	{
		byte[] b = new byte[s.Length];
		for (int i = 0; i < s.Length; i++) b[i] = (byte)s[i];
		return b;
	}

	static void Answer(byte command)
	{
		if (bootloader) { Bootloader(command); return; }
		switch ((char)command)
		{
			case 'v':
				Send(Text("AlvatraARM3"), new byte[] { 7, 70, 1, 0, 0, 0, 0x30, 0x39, 15, 12, 0x07, 0xEA });
				break;
			case 'd':
				Take(2);
				Send(Frame());
				break;
			case 'r':
			{
				int at = Word(Take(2), 0);
				byte[] data = new byte[64];
				for (int i = 0; i < 64; i++) data[i] = at + i < MemorySize ? memory[at + i] : (byte)0;
				Send(new byte[] { (byte)'r' }, data, new byte[] { Cs(data, 0, 64) });
				break;
			}
			case 'a':
			{
				byte[] head = Take(3);
				byte[] data = Take(head[0] * 2);
				byte check = Next();
				byte x = 0;
				foreach (byte b in head) x ^= b;
				foreach (byte b in data) x ^= b;
				byte ack = Cs(data, 0, data.Length);
				if (x == check)
				{
					int at = Word(head, 1);
					for (int i = 0; i < data.Length && at + i < MemorySize; i++) memory[at + i] = data[i];
				}
				else ack ^= 0xFF;
				Send(new byte[] { (byte)'a', head[1], head[2], ack });
				break;
			}
			case 'x':
				if (memoryFile != null) File.WriteAllBytes(memoryFile, memory);
				break;
			case 't':
			case 'm':
			{
				int at = Word(Take(2), 0) * 128;
				if (at + 1024 > datalog.Count)
				{
					// the end, as long as a block: the program reads a reply only past its threshold (up to 70 bytes)
					byte[] end = new byte[1032];
					end[0] = (byte)'d';
					Send(end);
					break;
				}
				var block = new List<byte> { (byte)'c' };
				for (int chunk = 0; chunk < 8; chunk++)
				{
					block.AddRange(datalog.GetRange(at + chunk * 128, 128));
					if (chunk < 7) block.Add(0);
				}
				Send(block.ToArray());
				break;
			}
			case 'u':
				datalog.Clear();
				break;
			case 'g':
				if (Next() == 'o' && Next() == 'b' && Next() == 'l')
				{
					bootloader = true;
					firmware.Clear();
					Send(Text("a"));
				}
				break;
		}
	}

	static void Bootloader(byte command)
	{
		switch ((char)command)
		{
			case 'v':
				Send(Text("AlvatraARMB"), new byte[] { 1, 2 });
				break;
			case 'w':
			{
				byte[] packet = Take(67);
				byte x = (byte)'w';
				for (int i = 0; i < 66; i++) x ^= packet[i];
				byte ack = Cs(packet, 2, 64);
				int block = Word(packet, 0);
				if (x != packet[66] || block * 64 > firmware.Count) ack ^= 0xFF;
				else
				{
					if (block * 64 < firmware.Count) firmware.RemoveRange(block * 64, firmware.Count - block * 64);
					for (int i = 2; i < 66; i++) firmware.Add(packet[i]);
				}
				Send(new byte[] { ack });
				break;
			}
			case 'c':
			{
				byte[] packet = Take(4);
				int blocks = Word(packet, 0);
				byte fileCs = 0;
				foreach (byte b in firmware) fileCs ^= b;
				bool ok = blocks * 64 == firmware.Count && fileCs == packet[2];
				Send(new byte[] { (byte)(ok ? blocks / 256 : 0), (byte)(ok ? blocks % 256 : 0) });
				if (ok) { bootloader = false; if (memoryFile != null) File.WriteAllBytes(memoryFile + ".firmware", firmware.ToArray()); }
				break;
			}
		}
	}

	// simulated engine: rpm, throttle, temperatures and lambda move with time
	static double Rpm(double t) { return 2500 + 1500 * Math.Sin(t / 3); }
	static double Throttle(double t) { return 2.5 + 2 * Math.Sin(t / 3); }      // V
	static double Coolant(double t) { return Math.Min(90, 20 + t); }             // oC
	static double Lambda(double t) { return 14.7 + Math.Sin(t); }                // AFR

	static byte[] Frame()
	{
		double t = (DateTime.Now - started).TotalSeconds;
		byte[] f = new byte[74];
		Put(f, 2, (int)(Throttle(t) * 13107));          // V
		Put(f, 4, 31583);                               // 1.00 bar
		Put(f, 6, 250);                                 // intake air 25.0 oC
		Put(f, 8, (int)(Coolant(t) * 10));              // engine 0.1 oC
		Put(f, 12, 800);                                // oil 80.0 oC
		f[13] = 125;
		f[15] = 45;
		f[16] = (byte)(Lambda(t) * 10.24);              // wideband AFR
		Put(f, 26, (int)Rpm(t));
		Put(f, 28, 2500);
		f[30] = (byte)(Throttle(t) / 5 * 25);
		f[31] = (byte)((Rpm(t) - 500) / 300);
		int sum = 1, xor = 0;
		for (int i = 0; i < 13200; i++) { sum += memory[i]; xor ^= memory[i]; }
		f[34] = f[35] = (byte)xor;
		Put(f, 70, sum & 0xFFFF);
		return f;
	}

	// 1-based position as the program reads the frame
	static void Put(byte[] f, int position, int word)
	{
		f[position - 1] = (byte)(word >> 8);
		f[position] = (byte)word;
	}

	// one .dt2 record (16 bytes) of the simulated engine
	static byte[] LogRecord(double t)
	{
		return new byte[] { 99, (byte)(Throttle(t) * 51), (byte)(Rpm(t) / 60), 75, (byte)(Coolant(t) + 50), 130,
			(byte)(Lambda(t) / 0.09765625), 128, 100, 10, 0, 100, 123, 0, 0, 50 };
	}
}
