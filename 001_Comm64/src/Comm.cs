#pragma warning disable CS1591, CS1574, CS1573, RCS1201, RCS1112, RCS1195, RCS1037, RCS1138, RCS1016, RCS1036
using System;
using System.Windows.Forms;
using System.Drawing;
using System.Runtime.InteropServices;

namespace Comm64
{
	/// <summary>
	/// Each port exception carries only a message, with no inner exception or extra data, so
	/// callers tell them apart by type.
	/// </summary>
	public class comPortInvalidValues : System.Exception
	{
		public comPortInvalidValues(string msg) : base(msg)
		{
		}

	}

	public class comPortIsNotOpen : System.Exception
	{
		public comPortIsNotOpen(string msg) : base(msg)
		{
		}

	}

	public class comPortIsOpen : System.Exception
	{
		public comPortIsOpen(string msg) : base(msg)
		{
		}

	}

	public class comPortOperationFailed : System.Exception
	{
		public comPortOperationFailed(string msg) : base(msg)
		{
		}

	}

	public class comPortOperationNotAllowed : System.Exception
	{
		public comPortOperationNotAllowed(string msg) : base(msg)
		{
		}

	}
}

namespace Comm64
{
	/// <summary>
	/// The Events that can be triggered.
	/// </summary>
	public struct COMMEVENTS
	{
		/// <summary>use this to indicate no events</summary>
		public const int comEvNone = 0;
		/// <summary>use this to be notified when characters are sent</summary>
		public const int comEvSend = 1;
		/// <summary>use this to be notified when characters are received</summary>
		public const int comEvReceive = 2;
		/// <summary>use this to be notified when the CTS line changes</summary>
		public const int comEvCTS = 3;
		/// <summary>use this to be notified when the DSR line changes</summary>
		public const int comEvDSR = 4;
		/// <summary>use this to be notified when the CD line changes</summary>
		public const int comEvCD = 5;
		/// <summary>use this to be notified when the Ring signal is high and the line is then lowered</summary>
		public const int comEvRing = 6;
		/// <summary>use this to be notified when an end of file charater has been received</summary>
		public const int comEvEof = 7;
		/// <summary>use this if a special event character has been received, use the EventChar parameter to set this value</summary>
		public const int comEvEvtChar = 101;

		/// <summary>use this to be notified when a line break has been received</summary>
		public const int comEventBreak = 1001;
		/// <summary>use this to be notified when a framing error occurs on the port</summary>
		public const int comEventFrame = 1004;
		/// <summary>use this to be notified when an over run error occurs on the port</summary>
		public const int comEventOverRun = 1006;
		/// <summary>use this to be notified when a receive buffer overflow occurs</summary>
		public const int comEventRxOver = 1008;
		/// <summary>use this to be notified when a parity error occurs on the port</summary>
		public const int comEventRxParity = 1009;
		/// <summary>use this to be notified when a transmit buffer overflow occurs</summary>
		public const int comEventTxFull = 1010;
		/// <summary>use this to be notified when error occurs on dcb write to port</summary>
		public const int comEventDCB = 1011;
	}

	/// <summary>
	/// Flow Control
	/// </summary>
	public enum FLOWTYPES
	{
		/// <summary>
		/// No flow control is to take place.
		/// Ideal for NULL modem cables with RXD and TXD pins only.
		/// </summary>
		comNone,

		/// <summary>
		/// If you are not using RTS/CTS hand shaking then the best flow control
		/// is XonXoff which uses XON and XOFF characters for flow control. Ideal
		/// for NULL modem cables with RXD and TXD pins only.
		/// </summary>
		comXonXoff,

		/// <summary>
		/// Use RTS / CTS flow control to control sending and recieving data.
		/// </summary>
		comRTS,

		/// <summary>
		/// Combines flow control of RTS and XonXoff.
		/// Use this when using serial ports which use flow control characters
		/// in the data stream. Eg Modems
		/// </summary>
		comRTSXonXoff,
	}

	/// <summary>
	/// About dialog. It is fixed-size, topmost and has no control box, so bnNo and bnSite are the
	/// buttons that close it. bnVisitComWeb only shows a message and leaves the dialog open.
	/// </summary>
	public class FormIcon : System.Windows.Forms.Form
	{
		private System.ComponentModel.IContainer components;
		private System.Windows.Forms.Button bnNo;
		private System.Windows.Forms.Button bnSite;
		private System.Windows.Forms.Label lbVersionLabel;
		private System.Windows.Forms.Label lbComPortVersion;
		private System.Windows.Forms.Label lbComVersion;
		private System.Windows.Forms.Label lbServerPortVersion;
		private System.Windows.Forms.Label lbServerVersion;
		private System.Windows.Forms.Label lbBurstVersion;
		private System.Windows.Forms.Label lbBurst;
		private System.Windows.Forms.Button bnVisitComWeb;
		private System.Windows.Forms.Label lbDemoMode;
		#region WINDOWS FUNCTIONS

		[DllImport("Shell32.dll", EntryPoint = "ShellExecute")]
		private static extern int ShellExecute(uint hwnd,string operation,
			string file,string parameters,string directory,uint showCmd);
		#endregion

		public FormIcon()
		{
			InitializeComponent();
		}

		/// <summary>
		/// Clean up any resources being used.
		/// </summary>
		protected override void Dispose(bool disposing)
		{
			// The component container is disposed only on an explicit Dispose, not from the
			// finalizer.
			if (disposing && components != null)
			{
				components.Dispose();
			}
			base.Dispose(disposing);
		}

		private void InitializeComponent()
		{
			bnNo = new System.Windows.Forms.Button();
			bnSite = new System.Windows.Forms.Button();
			lbVersionLabel = new System.Windows.Forms.Label();
			lbComPortVersion = new System.Windows.Forms.Label();
			lbComVersion = new System.Windows.Forms.Label();
			lbServerPortVersion = new System.Windows.Forms.Label();
			lbServerVersion = new System.Windows.Forms.Label();
			lbBurstVersion = new System.Windows.Forms.Label();
			lbBurst = new System.Windows.Forms.Label();
			bnVisitComWeb = new System.Windows.Forms.Button();
			lbDemoMode = new System.Windows.Forms.Label();
			this.SuspendLayout();
			// 
			// bnNo
			// 
			bnNo.Location = new Point(268, 186);
			bnNo.Name = b.s(1531867365);
			bnNo.Size = new Size(76, 31);
			bnNo.TabIndex = 0;
			bnNo.Text = b.s(1531867377);
			bnNo.UseVisualStyleBackColor = true;
			bnNo.Click += new System.EventHandler(bnNo_Click);
			// 
			// bnSite
			// 
			bnSite.Location = new Point(184, 186);
			bnSite.Name = b.s(1531867384);
			bnSite.Size = new Size(69, 31);
			bnSite.TabIndex = 1;
			bnSite.Text = b.s(1531867338);
			bnSite.UseVisualStyleBackColor = true;
			bnSite.Click += new System.EventHandler(bnSite_Click);
			// 
			// lbVersionLabel
			// 
			lbVersionLabel.AutoSize = true;
			lbVersionLabel.BackColor = System.Drawing.Color.Transparent;
			lbVersionLabel.Location = new Point(49, 105);
			lbVersionLabel.Name = b.s(1531867355);
			lbVersionLabel.Size = new Size(142, 13);
			lbVersionLabel.TabIndex = 2;
			lbVersionLabel.Text = b.s(1531867302);
			lbVersionLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
			// 
			// lbComPortVersion
			// 
			lbComPortVersion.AutoSize = true;
			lbComPortVersion.BackColor = System.Drawing.Color.Transparent;
			lbComPortVersion.Location = new Point(94, 132);
			lbComPortVersion.Name = b.s(1531867273);
			lbComPortVersion.Size = new Size(93, 13);
			lbComPortVersion.TabIndex = 4;
			lbComPortVersion.Text = b.s(1531867284);
			lbComPortVersion.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
			// 
			// lbComVersion
			// 
			lbComVersion.AutoSize = true;
			lbComVersion.BackColor = System.Drawing.Color.Transparent;
			lbComVersion.Location = new Point(197, 132);
			lbComVersion.Name = b.s(1531867247);
			lbComVersion.Size = new Size(115, 13);
			lbComVersion.TabIndex = 5;
			lbComVersion.Text = b.s(1531867258);
			lbComVersion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
			// 
			// lbServerPortVersion
			// 
			lbServerPortVersion.AutoSize = true;
			lbServerPortVersion.BackColor = System.Drawing.Color.Transparent;
			lbServerPortVersion.Location = new Point(90, 157);
			lbServerPortVersion.Name = b.s(1531867224);
			lbServerPortVersion.Size = new Size(97, 13);
			lbServerPortVersion.TabIndex = 6;
			lbServerPortVersion.Text = b.s(1531867175);
			lbServerPortVersion.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
			// 
			// lbServerVersion
			// 
			lbServerVersion.AutoSize = true;
			lbServerVersion.BackColor = System.Drawing.Color.Transparent;
			lbServerVersion.Location = new Point(197, 157);
			lbServerVersion.Name = b.s(1531867194);
			lbServerVersion.Size = new Size(116, 13);
			lbServerVersion.TabIndex = 7;
			lbServerVersion.Text = b.s(1531867145);
			lbServerVersion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
			// 
			// lbBurstVersion
			// 
			lbBurstVersion.AutoSize = true;
			lbBurstVersion.Location = new Point(130, 41);
			lbBurstVersion.Name = b.s(1531867616);
			lbBurstVersion.Size = new Size(73, 13);
			lbBurstVersion.TabIndex = 8;
			lbBurstVersion.Text = b.s(1531867631);
			// 
			// lbBurst
			// 
			lbBurst.AutoSize = true;
			lbBurst.BackColor = System.Drawing.Color.Transparent;
			lbBurst.Location = new Point(193, 105);
			lbBurst.Name = b.s(1531867586);
			lbBurst.Size = new Size(151, 13);
			lbBurst.TabIndex = 9;
			lbBurst.Text = b.s(1531867601);
			lbBurst.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
			// 
			// bnVisitComWeb
			// 
			bnVisitComWeb.Location = new Point(52, 186);
			bnVisitComWeb.Name = b.s(1531867570);
			bnVisitComWeb.Size = new Size(117, 31);
			bnVisitComWeb.TabIndex = 10;
			bnVisitComWeb.Text = b.s(1531867520);
			bnVisitComWeb.UseVisualStyleBackColor = true;
			bnVisitComWeb.Click += new System.EventHandler(bnVisitComWeb_Click);
			// 
			// lbDemoMode
			// 
			lbDemoMode.AutoSize = true;
			lbDemoMode.BackColor = System.Drawing.Color.Transparent;
			lbDemoMode.Font = new Font(b.s(1531867540), 9.75F, System.Drawing.FontStyle.Bold | System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, 0);
			lbDemoMode.ForeColor = System.Drawing.Color.Red;
			lbDemoMode.Location = new Point(94, 9);
			lbDemoMode.Name = b.s(1531867505);
			lbDemoMode.Size = new Size(208, 16);
			lbDemoMode.TabIndex = 11;
			lbDemoMode.Text = b.s(1531867516);
			lbDemoMode.Visible = false;
			// 
			// FormIcon
			// 
			this.AutoScaleDimensions = new SizeF(6F, 13F);
			this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
			this.BackColor = System.Drawing.Color.White;
			this.BackgroundImage = (System.Drawing.Image)a.ea();
			this.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None;
			this.ClientSize = new Size(368, 242);
			this.ControlBox = false;
			this.Controls.Add(lbDemoMode);
			this.Controls.Add(bnVisitComWeb);
			this.Controls.Add(lbBurst);
			this.Controls.Add(lbBurstVersion);
			this.Controls.Add(lbServerVersion);
			this.Controls.Add(lbServerPortVersion);
			this.Controls.Add(lbComVersion);
			this.Controls.Add(lbComPortVersion);
			this.Controls.Add(lbVersionLabel);
			this.Controls.Add(bnSite);
			this.Controls.Add(bnNo);
			this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
			this.MaximizeBox = false;
			this.MinimizeBox = false;
			this.Name = b.s(1531867425);
			this.ShowInTaskbar = false;
			this.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide;
			this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
			this.Text = b.s(1531867438);
			this.TopMost = true;
			this.Load += new System.EventHandler(FormIcon_Load);
			this.ResumeLayout(false);
			this.PerformLayout();
		}

		#region OBJECT EVENTS

		private void bnNo_Click(object sender, EventArgs e)
		{
			Close();
		}

		private void bnSite_Click(object sender, EventArgs e)
		{
			// open url
			ShellExecute((uint) Handle.ToInt32(),b.s(1531867399),
				b.s(1531867408),string.Empty,string.Empty,1u);
			// The dialog closes whether or not the shell call succeeded.
			Close();
		}

		private void FormIcon_Load(object sender, EventArgs e)
		{
			// Build number 1 marks demo mode: the red notice is shown and the version label
			// hidden. Any other build shows the full version instead.
			if(Comm.dllVersion.Build==1)
			{
				lbDemoMode.Visible=true;
				lbBurstVersion.Visible=false;
			}
			else
			{
				// This is set explicitly so the notice stays hidden even though the designer
				// already hides it.
				lbDemoMode.Visible=false;
				// The version label starts out holding designer text and is only overwritten here,
				// outside demo mode.
				lbBurstVersion.Text=b.s(1531867899)+Comm.dllVersion.ToString();
			}
		}

		private void bnVisitComWeb_Click(object sender, EventArgs e)
		{
			// This uses the same Build==1 test as FormIcon_Load, so the message always matches
			// what the dialog displays.
			if(Comm.dllVersion.Build==1)
			{
				MessageBox.Show(b.s(1531867854),
					b.s(1531867759));
			}
			else
			{
				MessageBox.Show(b.s(1531867714));
			}
		}
			
		#endregion
	}
}
