/*
 * A Windows Forms user control that edits a dotted four-part address through four three-character
 * text boxes separated by dot labels. The address string lives in m_address. Setting IPAddress
 * validates the string, splits it into the boxes through setControlIP and raises IPAddrChange.
 * Typing passes through edit_KeyDown, which records the key and whether it is allowed, then
 * through the box's own KeyPress handler, which blocks disallowed keys and can move focus on '.'
 * or backspace. edit_TextChanged clamps box text and, while m_initialized is true, rebuilds
 * m_address from the boxes and raises the event.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using System.ComponentModel;

namespace IpControl
{
	[ToolboxBitmapAttribute(typeof(IpControl.IpControl1),"IpControlApp.bmp")]
	public class IpControl1 : System.Windows.Forms.UserControl
	{
		// Define an event object for IPAddress
		public class IPAddressChangeArgs : EventArgs
		{	
			/// <summary>
			/// Holds the address string as it was when the event was raised; handlers may overwrite
			/// it, but the control never reads it back.
			/// </summary>
			private string  ip;
			public IPAddressChangeArgs(String ip)
			{
				this.ip=ip;
			}
			public string IPAddress
			{
				get	
				{
					return ip ;
				}
				set
				{
					ip= value ;
				}
			}
		}

		// declare the delegate
		public delegate void IPAddressChanged(object sender,IPAddressChangeArgs  e);

		// declare event
		public event  IPAddressChanged IPAddrChange;

		// implement the event
		protected void OnIPAddressChanged(IPAddressChangeArgs  e)
		{
			// Invalidate sits inside this check, so the control repaints here only when at least
			// one handler is attached.
			if (IPAddrChange!=null)
			{
				IPAddrChange(this,e);
			    Invalidate();
			}
		}

		private System.ComponentModel.IContainer components;
		private System.Windows.Forms.TextBox byte0;
		private System.Windows.Forms.TextBox byte1;
		private System.Windows.Forms.TextBox byte2;
		private System.Windows.Forms.TextBox byte3;
		private System.Windows.Forms.Label dot1;
		private System.Windows.Forms.Label dot2;
		private System.Windows.Forms.Label dot3;

        /// <summary>
		/// Address is stored as a string in format 0.0.0.0
		/// </summary>
		private string m_address="0.0.0.0";
        public string IPAddress
		{
			get {return this.m_address;}
			set 
			{
				// A string that fails validation is ignored: m_address keeps its old value and no
				// event is raised.
				if (this.validateStringAddress(value))	// Validate address before setting
				{
					this.m_address=value;
					// setControlIP clears m_initialized while it writes the boxes, so the
					// TextChanged calls those writes trigger neither rebuild m_address nor raise
					// the event; the single event is raised below.
					this.setControlIP();

					IpControl1.IPAddressChangeArgs ev = new IpControl1.IPAddressChangeArgs(this.m_address);
					this.OnIPAddressChanged(ev);
				}
			}
		}

		/// <summary>
		/// Both fields are set by edit_KeyDown and read by the KeyPress that follows for the same
		/// key; m_last_key lets KeyPress tell a backspace apart.
		/// </summary>
		private Boolean m_allow_key;
		private Keys m_last_key;

		private Boolean validateStringAddress(string value)
		{
			int first_dot;
			int second_dot;
			int third_dot;

			if ((first_dot=value.IndexOf('.'))<0)
			{
				return false;
			}
			if ((second_dot=value.IndexOf('.',first_dot+1))<0)
			{
				return false;
			}
			if ((third_dot=value.IndexOf('.',second_dot+1))<0)
			{
				return false;
			}
			try
			{
				// The converted values are discarded; these calls serve only to throw on bad
				// parts.
				Convert.ToByte(value.Substring(0,first_dot));
				Convert.ToByte(value.Substring(first_dot+1,second_dot-first_dot-1));
				Convert.ToByte(value.Substring(second_dot+1,third_dot-second_dot-1));
				Convert.ToByte(value.Substring(third_dot+1));
			} 
			catch (System.OverflowException)
			{
				return false;
			}
			catch (System.FormatException)
			{
				return false;
			}

			return true;
		}

		public override string ToString()
		{
			return this.m_address;
		}

		private Boolean m_initialized;

		private string buildIPAddressFromParts()
		{
			return ( (this.byte0.Text.Length>0 ? this.byte0.Text:"0") +
				"." +
				(this.byte1.Text.Length>0 ? this.byte1.Text:"0") +
				"." +
				(this.byte2.Text.Length>0 ? this.byte2.Text:"0") +
				"." +
				(this.byte3.Text.Length>0 ? this.byte3.Text:"0"));
		}

		public IpControl1()
		{
			// This call is required by the Windows.Forms Designer.
			InitializeComponent();
			this.Text=m_address;
			// m_initialized is still false while InitializeComponent sets each box to "0", so
			// those TextChanged calls raise nothing.
			m_initialized=false;
		}

		private void IpControl1_Load(object sender, System.EventArgs e)
		{
			this.setControlIP();
			// Copies the control's colour and height into the borderless boxes so that the four of
			// them look like one field.
			this.byte0.BackColor=this.BackColor;
			this.byte1.BackColor=this.BackColor;
			this.byte2.BackColor=this.BackColor;
			this.byte3.BackColor=this.BackColor;
			this.byte0.Height=this.Height;
			this.byte1.Height=this.Height;
			this.byte2.Height=this.Height;
			this.byte3.Height=this.Height;
			this.setControlIP();
			m_initialized=true;
		}

		private void setControlIP()
		{
			this.m_initialized=false;
			int first_dot=this.m_address.IndexOf('.');
			int second_dot=this.m_address.IndexOf('.',first_dot+1);
			int third_dot=this.m_address.IndexOf('.',second_dot+1);
			this.byte0.Text=this.m_address.Substring(0,first_dot);
			this.byte1.Text=this.m_address.Substring(first_dot+1,second_dot-first_dot-1);
			this.byte2.Text=this.m_address.Substring(second_dot+1,third_dot-second_dot-1);
			this.byte3.Text=this.m_address.Substring(third_dot+1);
			this.m_initialized=true;
		}

		private void edit_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
		{
			// KeyDown fires before KeyPress. It allows top-row and keypad digits, period, Delete,
			// the arrow keys, Home, End and Backspace.
			this.m_last_key=e.KeyCode;
			if (((e.KeyCode >=Keys.D0) && (e.KeyCode <=Keys.D9))	|| 
				(e.KeyCode==Keys.OemPeriod) 			||
				(e.KeyCode==Keys.Delete) 				||
				(e.KeyCode==Keys.Left) 					||
				(e.KeyCode==Keys.Right) 				||
				(e.KeyCode==Keys.Up) 					||
				(e.KeyCode==Keys.Down) 					||
				(e.KeyCode==Keys.End) 					||
				(e.KeyCode==Keys.Home) 					||
				(e.KeyCode==Keys.Back)					||
				((e.KeyCode >=Keys.NumPad0) && (e.KeyCode <=Keys.NumPad9))	)
				this.m_allow_key=true;
			else
				this.m_allow_key=false;
		}

		private void IpControl1_Resize(object sender, System.EventArgs e)
		{
			Rectangle client=this.ClientRectangle;

			byte0.Left=client.Left; 
			// byte3 sits flush right, and byte1 and byte2 sit at one third and two thirds of the
			// span to it. At width 126 with byte3 27 wide, the boxes sit at 0, 33, 66 and 99, and
			// dot1 is centred between 27 and 33.
			byte3.Left=client.Right-byte3.Width;
			byte1.Left=(byte3.Left-byte0.Left)/3;
			byte2.Left=2*(byte3.Left-byte0.Left)/3;
			this.dot1.Left = ((byte0.Right + byte1.Left)/2) - dot1.Width/2;
			this.dot2.Left = ((byte1.Right + byte2.Left)/2) - dot2.Width/2;
			this.dot3.Left = ((byte2.Right + byte3.Left)/2) - dot3.Width/2;
		}


		private void byte0_KeyPress(object sender, System.Windows.Forms.KeyPressEventArgs e)
		{
			if (!this.m_allow_key) 
			{
				// Marking the event handled keeps the character out of the box.
				e.Handled=true;
			}
			if (e.KeyChar=='.')
			{
				// The period is always swallowed; selecting all in the next box lets new digits
				// replace its text.
				e.Handled=true;
				byte1.Focus();
				byte1.SelectAll();
			}
		}

		private void byte1_KeyPress(object sender, System.Windows.Forms.KeyPressEventArgs e)
		{
			if (!this.m_allow_key) 
			{
				e.Handled=true;
			}
			if (e.KeyChar=='.')
			{
				e.Handled=true;
				byte2.Focus();
				byte2.SelectAll();
			}
			// KeyPress runs before the backspace edits the text, so an empty box here was already
			// empty. Focus then moves back to the previous box, and a SelectionStart of 5, past
			// MaxLength 3, puts the caret at its end.
			if ((this.m_last_key==Keys.Back) && (((TextBox)sender).Text.Length==0))
			{
				byte0.Focus();
				byte0.SelectionStart=5;
			}
		}

		private void byte2_KeyPress(object sender, System.Windows.Forms.KeyPressEventArgs e)
		{
			if (!this.m_allow_key) 
			{
				e.Handled=true;
			}
			if (e.KeyChar=='.')
			{
				e.Handled=true;
				byte3.Focus();
				byte3.SelectAll();
			}
			if ((this.m_last_key==Keys.Back) && (((TextBox)sender).Text.Length==0))
			{
				byte1.Focus();
				byte1.SelectionStart=5;
			}
		}

		private void byte3_KeyPress(object sender, System.Windows.Forms.KeyPressEventArgs e)
		{
			if (!this.m_allow_key) 
			{
				e.Handled=true;
			}
			if (e.KeyChar=='.')
			{
				// byte3 has no next box, so a period is only swallowed.
				e.Handled=true;
			}
			if ((this.m_last_key==Keys.Back) && (((TextBox)sender).Text.Length==0))
			{
				byte2.Focus();
				byte2.SelectionStart=5;
			}
		}

		/// <summary>
		/// Shared by all four boxes. "300" or "-1" overflow and become "255", and other non-numeric
		/// text such as "a" becomes "0". Each correction re-enters this handler with the new text,
		/// and the outer call then also rebuilds and raises, so a clamped edit raises the event
		/// twice. Empty text stays empty.
		/// </summary>
		private void edit_TextChanged(object sender, System.EventArgs e)
		{
			try
			{
				Convert.ToByte(((TextBox)sender).Text);
			} 
			catch (System.OverflowException)
			{

				((TextBox)sender).Text="255";
			} 
			catch  (System.FormatException)
			{
				if (((TextBox)sender).Text.Length>0)
				{
					((TextBox)sender).Text="0";
				}
			}

			// False while setControlIP splits the address, and before Load, so only user edits
			// raise the event here.
			if (this.m_initialized)
			{
				this.m_address=this.buildIPAddressFromParts();

				IpControl1.IPAddressChangeArgs ev = new IpControl1.IPAddressChangeArgs(this.m_address);
				this.OnIPAddressChanged(ev);
			}

		}

		private void IpControl1_BackColorChanged(object sender, System.EventArgs e)
		{
			// Each child gets the new colour; Refresh redraws at once.
			this.byte0.BackColor=this.BackColor;
			this.byte1.BackColor=this.BackColor;
			this.byte2.BackColor=this.BackColor;
			this.byte3.BackColor=this.BackColor;
			this.dot1.BackColor=this.BackColor;
			this.dot2.BackColor=this.BackColor;
			this.dot3.BackColor=this.BackColor;
			this.Refresh();
		}

		private void IpControl1_ForeColorChanged(object sender, System.EventArgs e)
		{
			// Same propagation for the text colour.
			this.byte0.ForeColor=this.ForeColor;
			this.byte1.ForeColor=this.ForeColor;
			this.byte2.ForeColor=this.ForeColor;
			this.byte3.ForeColor=this.ForeColor;
			this.dot1.ForeColor=this.ForeColor;
			this.dot2.ForeColor=this.ForeColor;
			this.dot3.ForeColor=this.ForeColor;
			this.Refresh();
		}

		private void IpControl1_FontChanged(object sender, System.EventArgs e)
		{
			// Same propagation for the font; the box sizes stay unchanged.
			this.byte0.Font=this.Font;
			this.byte1.Font=this.Font;
			this.byte2.Font=this.Font;
			this.byte3.Font=this.Font;
			this.dot1.Font=this.Font;
			this.dot2.Font=this.Font;
			this.dot3.Font=this.Font;
			this.Refresh();
		}

		private void IpControl1_MouseClick(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			Point p=e.Location;
			Rectangle client=this.ClientRectangle;
			// Clicks in the gaps between children reach this handler. At width 126 each quarter is
			// 31: X below 31 goes to byte0, below 62 to byte1, 95 or more to byte3, and the rest
			// to byte2.
			int sectionwidth=client.Width/4;		// four sections, one per byte

			if (p.X<(client.Left+sectionwidth))		// Click was in first quarter so select first byte
				this.byte0.Focus();
			else if ((p.X>=(client.Left+sectionwidth)) && (p.X<(client.Left+2*sectionwidth)))
				this.byte1.Focus();
			else if (p.X>=(client.Right-sectionwidth))
				this.byte3.Focus();
			else 									// Click was in third quarter
				this.byte2.Focus();
		}

		private void dot3_MouseClick(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			// Clicking a dot focuses the box to its right.
			this.byte3.Focus();		
		}

		private void dot2_MouseClick(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			this.byte2.Focus();		
		}

		private void dot1_MouseClick(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			this.byte1.Focus();		
		}

		/// <summary> 
		/// Clean up any resources being used.
		/// </summary>
		protected override void Dispose( bool disposing )
		{
			// Designer components are released only on explicit disposal; the base call disposes
			// the child controls.
			if( disposing )
			{
				if (components != null) 
				{
					components.Dispose();
				}
			}
			base.Dispose( disposing );
		}

		#region Component Designer generated code
		/// <summary> 
		/// Required method for Designer support - do not modify 
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
			this.byte0 = new System.Windows.Forms.TextBox();
			this.byte1 = new System.Windows.Forms.TextBox();
			this.byte2 = new System.Windows.Forms.TextBox();
			this.byte3 = new System.Windows.Forms.TextBox();
			this.dot1 = new System.Windows.Forms.Label();
			this.dot2 = new System.Windows.Forms.Label();
			this.dot3 = new System.Windows.Forms.Label();
			this.SuspendLayout();
			// 
			// byte0
			// 
			this.byte0.Anchor = System.Windows.Forms.AnchorStyles.None;
			this.byte0.BorderStyle = System.Windows.Forms.BorderStyle.None;
			this.byte0.Location = new System.Drawing.Point(1, 3);
			this.byte0.MaxLength = 3;
			this.byte0.Name = "byte0";
			this.byte0.Size = new System.Drawing.Size(27, 13);
			this.byte0.TabIndex = 0;
			this.byte0.Text = "0";
			this.byte0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center;
			this.byte0.WordWrap = false;
			this.byte0.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.byte0_KeyPress);
			this.byte0.TextChanged += new System.EventHandler(this.edit_TextChanged);
			this.byte0.KeyDown += new System.Windows.Forms.KeyEventHandler(this.edit_KeyDown);
			// 
			// byte1
			// 
			this.byte1.Anchor = System.Windows.Forms.AnchorStyles.None;
			this.byte1.BorderStyle = System.Windows.Forms.BorderStyle.None;
			this.byte1.Location = new System.Drawing.Point(34, 3);
			this.byte1.MaxLength = 3;
			this.byte1.Name = "byte1";
			this.byte1.Size = new System.Drawing.Size(27, 13);
			this.byte1.TabIndex = 1;
			this.byte1.Text = "0";
			this.byte1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center;
			this.byte1.WordWrap = false;
			this.byte1.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.byte1_KeyPress);
			this.byte1.TextChanged += new System.EventHandler(this.edit_TextChanged);
			this.byte1.KeyDown += new System.Windows.Forms.KeyEventHandler(this.edit_KeyDown);
			// 
			// byte2
			// 
			this.byte2.Anchor = System.Windows.Forms.AnchorStyles.None;
			this.byte2.BorderStyle = System.Windows.Forms.BorderStyle.None;
			this.byte2.Location = new System.Drawing.Point(67, 3);
			this.byte2.MaxLength = 3;
			this.byte2.Name = "byte2";
			this.byte2.Size = new System.Drawing.Size(27, 13);
			this.byte2.TabIndex = 2;
			this.byte2.Text = "0";
			this.byte2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center;
			this.byte2.WordWrap = false;
			this.byte2.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.byte2_KeyPress);
			this.byte2.TextChanged += new System.EventHandler(this.edit_TextChanged);
			this.byte2.KeyDown += new System.Windows.Forms.KeyEventHandler(this.edit_KeyDown);
			// 
			// byte3
			// 
			this.byte3.Anchor = System.Windows.Forms.AnchorStyles.None;
			this.byte3.BorderStyle = System.Windows.Forms.BorderStyle.None;
			this.byte3.Location = new System.Drawing.Point(100, 3);
			this.byte3.MaxLength = 3;
			this.byte3.Name = "byte3";
			this.byte3.Size = new System.Drawing.Size(27, 13);
			this.byte3.TabIndex = 3;
			this.byte3.Text = "0";
			this.byte3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center;
			this.byte3.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.byte3_KeyPress);
			this.byte3.TextChanged += new System.EventHandler(this.edit_TextChanged);
			this.byte3.KeyDown += new System.Windows.Forms.KeyEventHandler(this.edit_KeyDown);
			// 
			// dot1
			// 
			this.dot1.AutoSize = true;
			this.dot1.Location = new System.Drawing.Point(27, 3);
			this.dot1.Name = "dot1";
			this.dot1.Size = new System.Drawing.Size(10, 13);
			this.dot1.TabIndex = 4;
			this.dot1.Text = ".";
			this.dot1.UseMnemonic = false;
			this.dot1.MouseClick += new System.Windows.Forms.MouseEventHandler(this.dot1_MouseClick);
			// 
			// dot2
			// 
			this.dot2.AutoSize = true;
			this.dot2.Location = new System.Drawing.Point(59, 3);
			this.dot2.Name = "dot2";
			this.dot2.Size = new System.Drawing.Size(10, 13);
			this.dot2.TabIndex = 5;
			this.dot2.Text = ".";
			this.dot2.UseMnemonic = false;
			this.dot2.MouseClick += new System.Windows.Forms.MouseEventHandler(this.dot2_MouseClick);
			// 
			// dot3
			// 
			this.dot3.AutoSize = true;
			this.dot3.Location = new System.Drawing.Point(93, 3);
			this.dot3.Name = "dot3";
			this.dot3.Size = new System.Drawing.Size(10, 13);
			this.dot3.TabIndex = 6;
			this.dot3.Text = ".";
			this.dot3.UseMnemonic = false;
			this.dot3.MouseClick += new System.Windows.Forms.MouseEventHandler(this.dot3_MouseClick);
			// 
			// IpControl1
			// 
			this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
			this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
			this.BackColor = System.Drawing.SystemColors.Window;
			this.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D;
			this.Controls.Add(this.byte3);
			this.Controls.Add(this.byte2);
			this.Controls.Add(this.byte1);
			this.Controls.Add(this.byte0);
			this.Controls.Add(this.dot1);
			this.Controls.Add(this.dot2);
			this.Controls.Add(this.dot3);
			this.ForeColor = System.Drawing.SystemColors.WindowText;
			this.ImeMode = System.Windows.Forms.ImeMode.NoControl;
			this.Name = "IpControl1";
			this.Size = new System.Drawing.Size(130, 23);
			this.Load += new System.EventHandler(this.IpControl1_Load);
			this.MouseClick += new System.Windows.Forms.MouseEventHandler(this.IpControl1_MouseClick);
			this.FontChanged += new System.EventHandler(this.IpControl1_FontChanged);
			this.Resize += new System.EventHandler(this.IpControl1_Resize);
			this.ForeColorChanged += new System.EventHandler(this.IpControl1_ForeColorChanged);
			this.BackColorChanged += new System.EventHandler(this.IpControl1_BackColorChanged);
			this.ResumeLayout(false);
			this.PerformLayout();

		}
		#endregion
	}
}
