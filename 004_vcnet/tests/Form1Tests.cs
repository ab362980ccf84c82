/*
 * Clicks Form1's buttons and checks their captions and the drive's state through the control
 * placed on the form. Each fact gets its own shown form; Button and Drive find controls by name,
 * searching nested containers too, and take the first match.
 */
using System;
using System.Windows.Forms;
using AxFenlaNo;
using Xunit;

namespace vcnet.Tests
{
	// Form1 shown under Xvfb and clicked as a user would; its control reaches the drive's
	// stand-in from stubs/. The fields are private, so the controls are found by name.
	public class Form1Tests : IDisposable
	{
		readonly Form1 form = new Form1();

		public Form1Tests()
		{
			form.Show();
			// Lets the shown form handle its pending messages before a fact starts.
			Application.DoEvents();
		}

		public void Dispose()
		{
			form.Dispose();
		}

		Button Button(string name)
		{
			return (Button)form.Controls.Find(name, true)[0];
		}

		AxPelreroDriverCmd Drive()
		{
			return (AxPelreroDriverCmd)form.Controls.Find("axPelreroDriverCmd1", true)[0];
		}

		short MotorEnableStatus()
		{
			// Starts at -1, so a failed read, which leaves the ref argument alone, can't pass for
			// 0 or 1.
			short status = -1;
			Drive().GetMotorEnableStatus(ref status);
			return status;
		}

		[Fact]
		public void StartsWithItsThreeButtons()
		{
			Assert.Equal("连接", Button("btnConnect").Text);
			Assert.Equal("使能电机", Button("btnEnable").Text);
			Assert.Equal("释放电机", Button("btnDisable").Text);
			Assert.True(Button("btnConnect").Visible && Button("btnEnable").Visible && Button("btnDisable").Visible);
		}

		[Fact]
		public void ConnectOpensTheLinkThenDisconnectClosesIt()
		{
			Button("btnConnect").PerformClick();
			// The connect button toggles: while the link is open its caption changes, and a second
			// click closes the link and restores the first caption.
			Assert.Equal("断开", Button("btnConnect").Text);
			Assert.True(Drive().IsOpenCom());
			Assert.True(Drive().EchoTesting());

			Button("btnConnect").PerformClick();
			Assert.Equal("连接", Button("btnConnect").Text);
			Assert.False(Drive().IsOpenCom());
		}

		[Fact]
		public void EnableThenReleaseTheMotor()
		{
			Button("btnConnect").PerformClick();
			// Enabling needs the link opened by the connect click first.
			Button("btnEnable").PerformClick();
			Assert.Equal(1, MotorEnableStatus());
			Button("btnDisable").PerformClick();
			Assert.Equal(0, MotorEnableStatus());
		}
	}
}
