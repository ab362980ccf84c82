/*
 * A Windows Forms window hosts an ActiveX driver control and three buttons that open or close its
 * port and set motor enable on or off. The connect button's caption doubles as the connection
 * state, and the connect handler reads it to choose between opening and closing.
 */
using System;
using System.Drawing;
using System.Windows.Forms;

namespace vcnet
{

	public class Form1 : Form
	{
		private AxFenlaNo.AxPelreroDriverCmd axPelreroDriverCmd1;
		private Button btnConnect;
		private Button btnEnable;
		private Button btnDisable;
		/// <summary>
		/// Required designer variable.
		/// </summary>
		private System.ComponentModel.Container components;

		public Form1()
		{
			//
			// Required for Windows Form Designer support
			//
			bool initialized = false;
			// If InitializeComponent throws, the base form is disposed before the exception
			// propagates, so a half-built form releases what it created.
			try
			{
				InitializeComponent();
				initialized = true;
			}
			finally
			{
				if (!initialized)
				{
					base.Dispose(true);
				}
			}
		}

		private void DisposeComponents()
		{
			if (components != null)
			{
				components.Dispose();
			}
		}

		/// <summary>
		/// Required method for Designer support - do not modify
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
			System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(Form1));
			this.axPelreroDriverCmd1 = new AxFenlaNo.AxPelreroDriverCmd();
			this.btnConnect = new System.Windows.Forms.Button();
			this.btnEnable = new System.Windows.Forms.Button();
			this.btnDisable = new System.Windows.Forms.Button();
			((System.ComponentModel.ISupportInitialize) (this.axPelreroDriverCmd1)).BeginInit();
			this.SuspendLayout();
			//axPelreroDriverCmd1
			//
			this.axPelreroDriverCmd1.Enabled = true;
			this.axPelreroDriverCmd1.Location = new System.Drawing.Point(13, 13);
			this.axPelreroDriverCmd1.Name = "axPelreroDriverCmd1";
			this.axPelreroDriverCmd1.OcxState = ((System.Windows.Forms.AxHost.State) (resources.GetObject("axPelreroDriverCmd1.OcxState")));
			this.axPelreroDriverCmd1.Size = new System.Drawing.Size(49, 33);
			this.axPelreroDriverCmd1.TabIndex = 0;
			//
			//btnConnect
			//
			this.btnConnect.Location = new System.Drawing.Point(340, 13);
			this.btnConnect.Name = "btnConnect";
			this.btnConnect.Size = new System.Drawing.Size(77, 29);
			this.btnConnect.TabIndex = 1;
			this.btnConnect.Text = "连接";
			this.btnConnect.UseVisualStyleBackColor = true;
			this.btnConnect.Click += new EventHandler(this.btnConnect_Click);
			//
			//btnEnable
			//
			this.btnEnable.Location = new System.Drawing.Point(340, 67);
			this.btnEnable.Name = "btnEnable";
			this.btnEnable.Size = new System.Drawing.Size(76, 31);
			this.btnEnable.TabIndex = 2;
			this.btnEnable.Text = "使能电机";
			this.btnEnable.UseVisualStyleBackColor = true;
			this.btnEnable.Click += new EventHandler(this.btnEnable_Click);
			//
			//btnDisable
			//
			this.btnDisable.Location = new System.Drawing.Point(340, 116);
			this.btnDisable.Name = "btnDisable";
			this.btnDisable.Size = new System.Drawing.Size(76, 30);
			this.btnDisable.TabIndex = 3;
			this.btnDisable.Text = "释放电机";
			this.btnDisable.UseVisualStyleBackColor = true;
			this.btnDisable.Click += new EventHandler(this.btnDisable_Click);
			//
			//Form1
			//
			this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 12F);
			this.AutoScaleMode = AutoScaleMode.Font;
			this.ClientSize = new System.Drawing.Size(447, 294);
			this.Controls.Add(this.btnDisable);
			this.Controls.Add(this.btnEnable);
			this.Controls.Add(this.btnConnect);
			this.Controls.Add(this.axPelreroDriverCmd1);
			this.Name = "Form1";
			this.Text = "Form1";
			((System.ComponentModel.ISupportInitialize) (this.axPelreroDriverCmd1)).EndInit();
			this.ResumeLayout(false);
		}

		private void btnConnect_Click(object sender, EventArgs e)
		{
			if (btnConnect.Text == "连接")
			{
				this.axPelreroDriverCmd1.OpenCom(2, 115200, 8, 0, 0);
				// The caption switches only when the echo test returns true; otherwise the port is
				// closed again and the caption stays unchanged.
				if (this.axPelreroDriverCmd1.EchoTesting())
				{
					btnConnect.Text = "断开";
				}
				else
				{
					this.axPelreroDriverCmd1.CloseCom();
				}
			}
			else
			{
				// Closing runs unconditionally, then the caption resets, so the next click tries
				// to open again.
				this.axPelreroDriverCmd1.CloseCom();
				btnConnect.Text = "连接";
			}
		}

		private void btnEnable_Click(object sender, EventArgs e)
		{
			this.axPelreroDriverCmd1.PutMotorEnableStatus(1);
		}

		private void btnDisable_Click(object sender, EventArgs e)
		{
			this.axPelreroDriverCmd1.PutMotorEnableStatus(0);
		}

		protected override void Dispose(bool disposing)
		{
			if (disposing)
			{
				// The finally makes base disposal run even when disposing the components throws.
				try
				{
					DisposeComponents();
				}
				finally
				{
					base.Dispose(true);
				}
			}
			else
			{
				base.Dispose(false);
			}
		}
	}


}
