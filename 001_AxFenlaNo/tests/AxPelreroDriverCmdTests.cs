/*
 * Drives an AxPelreroDriverCmd hosted on a WinForms form through xUnit facts. The facts cover the
 * open and echo handshake, raw commands, parameter and I/O round trips, timed motion, error
 * reporting, data logging, the about box and sink detaching. xUnit builds a new instance for each
 * fact, so form and drive are fresh every time, and Dispose tears the form down afterwards. Calls
 * made before the form is shown throw. Connect shows the form and opens the link with the settings
 * the echo answers to. WaitFor polls time-dependent state for up to five seconds.
 */
using System;
using System.Diagnostics;
using System.Threading;
using System.Windows.Forms;
using AxFenlaNo;
using Xunit;

namespace AxFenlaNo.Tests
{
    // The control on a shown form, as the two programs place it; CreateObject finds the drive's
    // stand-in from stubs/ beside the test assembly.
    public class AxPelreroDriverCmdTests : IDisposable
    {
        readonly Form form = new Form();
        /// <summary>
        /// Added to the form in the constructor but only created when the form is shown; until then
        /// every call throws InvalidActiveXStateException, as the first fact checks.
        /// </summary>
        readonly AxPelreroDriverCmd drive = new AxPelreroDriverCmd();

        public AxPelreroDriverCmdTests()
        {
            form.Controls.Add(drive);
        }

        public void Dispose()
        {
            // Disposing the form also disposes the controls it holds, drive included.
            form.Dispose();
        }

        void Connect()
        {
            form.Show();
            // 115200 baud, 8 data bits, parity 0 and stop 0: the fact on echoes shows that another
            // baud rate opens the port yet gets no echo.
            Assert.True(drive.OpenCom(1, 115200, 8, 0, 0));
        }

        /// <summary>
        /// Polls every 10 ms until the condition holds or 5000 ms pass, so a condition that never
        /// comes true fails the fact after about five seconds instead of hanging it.
        /// </summary>
        static void WaitFor(Func<bool> condition)
        {
            Stopwatch clock = Stopwatch.StartNew();
            while (!condition() && clock.ElapsedMilliseconds < 5000)
            {
                Thread.Sleep(10);
            }
            // Evaluated once more rather than relying on the loop's last result, so a condition
            // that turned true right at the deadline still passes.
            Assert.True(condition());
        }

        [Fact]
        public void GuardNamesTheMemberUntilTheControlIsCreatedOnAForm()
        {
            // Before Show the control has no ActiveX object behind it, so the guard throws; its
            // ToString is expected to be "Invoke:" followed by the member that was called.
            AxHost.InvalidActiveXStateException e = Assert.Throws<AxHost.InvalidActiveXStateException>(() => drive.IsOpenCom());
            Assert.Equal("Invoke:IsOpenCom", e.ToString());
            form.Show();
            // Once shown the call goes through, and with no port opened yet it reports false
            // instead of throwing.
            Assert.False(drive.IsOpenCom());
        }

        [Fact]
        public void LinkCountsOnlyWhenTheDriveAnswersTheEcho()
        {
            form.Show();
            Assert.True(drive.OpenCom(1, 9600, 8, 0, 0));
            Assert.True(drive.IsOpenCom());
            // At 9600 baud the port opens and IsOpenCom is true, yet the echo isn't answered, and
            // Base, which needs the echo, fails as well.
            Assert.False(drive.EchoTesting());
            Assert.False(drive.Base(3));

            // Reopening at 115200 replaces the earlier settings without a CloseCom in between.
            Assert.True(drive.OpenCom(1, 115200, 8, 0, 0));
            Assert.True(drive.EchoTesting());
            Assert.True(drive.Base(3));
            Assert.True(drive.AddChoose(true));
            short address = 0;
            // Reads back the address that Base(3) set, hence 3.
            Assert.True(drive.InputAddress(ref address));
            Assert.Equal(3, address);
            Assert.True(drive.SetTimeCont(10, 10, 10, 10, 10));
            int serial = 0;
            short hardware = 0, software = 0;
            // Getters returning short report success as 0; the serial number only has to be
            // non-zero.
            Assert.Equal(0, drive.GetSerialNumber(ref serial));
            Assert.Equal(0, drive.GetVersionInformation(ref hardware, ref software));
            Assert.NotEqual(0, serial);

            drive.CloseCom();
            Assert.False(drive.IsOpenCom());
            short data = 7;
            // With the link closed a getter returns -1 and leaves its ref argument alone, which is
            // why data keeps the 7 set before the call.
            Assert.Equal(-1, drive.GetParameter(1, ref data));
            Assert.Equal(7, data);
        }

        [Fact]
        public void RawCommandsComeBackThroughTheRefArguments()
        {
            Connect();
            short r1 = 0, r2 = 0;
            // The command numbers 5 and 6 don't show in the results: both sent values are expected
            // back unchanged through the ref pair.
            Assert.True(drive.SendCommand(5, 11, -12, ref r1, ref r2));
            Assert.Equal(new short[] { 11, -12 }, new[] { r1, r2 });
            float f1 = 0, f2 = 0;
            Assert.True(drive.SendCommand1(6, 1.5f, -2.5f, ref f1, ref f2));
            Assert.Equal(new[] { 1.5f, -2.5f }, new[] { f1, f2 });
        }

        [Fact]
        public void ParametersIoModesAndProfilesRoundTrip()
        {
            Connect();
            short a = 0, b = 0, c = 0, d = 0;
            int counts = 0;
            // A parameter number that was never written reads as 0.
            Assert.Equal(0, drive.GetParameter(9, ref a));
            Assert.Equal(0, a);
            drive.PutParameter(9, 321);
            drive.GetParameter(9, ref a);
            Assert.Equal(321, a);
            Assert.Equal(0, drive.SaveParameter());
            drive.GetEncoderCounterPerRound(ref counts);
            // 10000 counts per round is the starting value here; the motion fact's timing assumes
            // that value, because it runs in a new instance.
            Assert.Equal(10000, counts);
            drive.PutEncoderCounterPerRound(40000);
            drive.GetEncoderCounterPerRound(ref counts);
            Assert.Equal(40000, counts);

            drive.PutDigitalOutput(2, 1);
            drive.GetDigitalOutput(2, ref a);
            drive.GetDigitalInput(2, ref b);
            // Input 2 reads back what was written to output 2, and the analog inputs likewise
            // mirror the analog outputs, so each Put is checked through both getters.
            Assert.Equal(new short[] { 1, 1 }, new[] { a, b });
            drive.PutAnalogOutput(100, -200);
            drive.GetAnalogInput(ref a, ref b);
            drive.GetAnalogOutput(ref c, ref d);
            Assert.Equal(new short[] { 100, -200, 100, -200 }, new[] { a, b, c, d });

            drive.PutMotorEnableStatus(1);
            drive.PutBrakeAction(1);
            drive.PutOperationMode(2);
            drive.PutControlMode(3);
            drive.PutProfileType(1);
            drive.GetMotorEnableStatus(ref a);
            drive.GetBrakeStatus(ref b);
            drive.GetOperationMode(ref c);
            drive.GetControlMode(ref d);
            short e = 0;
            drive.GetProfileType(ref e);
            // All five settings are written before any is read, so the check also shows that no
            // one of these Puts resets another.
            Assert.Equal(new short[] { 1, 1, 2, 3, 1 }, new[] { a, b, c, d, e });

            drive.PutSProfileParameter(500, 50, 60);
            drive.GetSProfileParameter(ref a, ref b, ref c);
            Assert.Equal(new short[] { 500, 50, 60 }, new[] { a, b, c });
            drive.PutTProfileParameter(400, 40, 41, 42);
            drive.GetTProfileParameter(ref a, ref b, ref c, ref d);
            Assert.Equal(new short[] { 400, 40, 41, 42 }, new[] { a, b, c, d });
            drive.PutStopDecelleration(70, 80);
            drive.GetStopDecelleration(ref a, ref b);
            Assert.Equal(new short[] { 70, 80 }, new[] { a, b });
        }

        [Fact]
        public void MovesReachTheirTargetAndStopHaltsOne()
        {
            Connect();
            // Moves need the motor enabled; the fact on released motors shows Go refusing
            // otherwise.
            drive.PutMotorEnableStatus(1);
            // 600 RPM at 10000 counts per round: 100000 counts a second.
            drive.PutSProfileParameter(600, 50, 50);
            int actual = 0, setpoint = 0;
            short done = 0, nearDone = 0, status = 0;
            // Only moves the setpoint from 0 to 20000; nothing runs until Go. At 100000 counts a
            // second the run takes about 0.2 s, well inside WaitFor's limit.
            Assert.Equal(0, drive.MoveRelative(20000));
            Assert.Equal(0, drive.Go());
            WaitFor(() => { drive.GetDoneFlag(ref done, ref nearDone); return done == 1; });
            drive.GetPosition(ref actual, ref setpoint);
            // Done is expected only when the actual position has reached the setpoint exactly, so
            // both read 20000.
            Assert.Equal(new[] { 20000, 20000 }, new[] { actual, setpoint });

            drive.MoveAbsolute(5000);
            drive.Go();
            float velocity = 0, setpointVelocity = 0;
            drive.GetVelocity(ref velocity, ref setpointVelocity);
            // From 20000 back to 5000 the direction is negative, so the velocity read just after
            // Go is -600, the S-profile maximum with a sign; the 15000 counts take about 0.15 s.
            Assert.Equal(-600f, velocity);
            WaitFor(() => { drive.GetPosition(ref actual, ref setpoint); return actual == 5000; });
            drive.GetStatusFlag(ref status);
            // Status bits as these facts read them: 1 motor enabled, 2 moving, 4 done, 8 error;
            // after arriving the drive is enabled and done but not moving.
            Assert.Equal(1 | 4, status);

            // 1000000 counts need about 10 s at this speed, so 100 ms after Go the drive is still
            // enabled and moving.
            drive.MoveRelative(1000000);
            drive.Go();
            Thread.Sleep(100);
            drive.GetStatusFlag(ref status);
            Assert.Equal(1 | 2, status);
            Assert.Equal(0, drive.Stop());
            drive.GetPosition(ref actual, ref setpoint);
            Thread.Sleep(100);
            int halted = 0;
            drive.GetPosition(ref halted, ref setpoint);
            drive.GetVelocity(ref velocity, ref setpointVelocity);
            drive.GetDoneFlag(ref done, ref nearDone);
            // Stop halts at once: the position read straight after Stop equals the one read 100 ms
            // later, and velocity is 0.
            Assert.Equal(actual, halted);
            // The halt must lie strictly between the start at 5000 and the target at 1005000; done
            // stays 0 because the setpoint was never reached.
            Assert.InRange(halted, 5001, 1004999);
            Assert.Equal(0f, velocity);
            Assert.Equal(0, done);
        }

        [Fact]
        public void MoveWhileReleasedIsRefusedWithAnErrorUntilCleared()
        {
            Connect();
            drive.PutMotorEnableStatus(0);
            drive.MoveRelative(1000);
            // Go refuses with 1 and the position stays at 0, while the refusal is recorded as
            // error code 1 and one alarm.
            Assert.Equal(1, drive.Go());
            int code = 0, alarm = 0, actual = -1, setpoint = 0;
            drive.GetPosition(ref actual, ref setpoint);
            Assert.Equal(0, actual);
            drive.GetError(ref code);
            Assert.Equal(1, code);
            Assert.True(drive.AlarmNum(ref alarm));
            Assert.Equal(1, alarm);
            object id = null, text = null;
            drive.GetErrorDescriptionID(ref code, ref id);
            // The description ID arrives boxed in an object and is unboxed as short before it is
            // passed on; the description itself comes back as a string inside an object.
            drive.GetErrorDescription((short)id, ref text);
            Assert.IsType<string>(text);

            // ClearErrors resets both the error code and the alarm count to 0.
            Assert.Equal(0, drive.ClearErrors());
            drive.GetError(ref code);
            drive.AlarmNum(ref alarm);
            Assert.Equal(new[] { 0, 0 }, new[] { code, alarm });
        }

        [Fact]
        public void DataLogRecordsTheSetNumberOfSamples()
        {
            Connect();
            short[] setting = new short[6];
            short count = 0, flag = 0, first = 0, last = 0;
            // The second value, 10, is the sampling time in ms; all six values are expected back
            // in the order written.
            drive.PutDataLoggingSetting(1, 10, 0, 0, 0, 1);
            drive.GetDataLoggingSetting(ref setting[0], ref setting[1], ref setting[2], ref setting[3], ref setting[4], ref setting[5]);
            Assert.Equal(new short[] { 1, 10, 0, 0, 0, 1 }, setting);
            // Five samples at 10 ms each, so the log completes in roughly 50 ms.
            drive.PutLogDataNumber(5);
            drive.GetLogDataNumber(ref count);
            Assert.Equal(5, count);
            drive.PutMotorEnableStatus(1);
            // 60 RPM: 10000 counts a second, 100 counts each 10 ms sample.
            drive.Jog(60);
            // The jog starts first, so every sample is taken while the motor runs.
            drive.TrigDataLog();
            WaitFor(() => { drive.GetloggingCompleteFlag(ref flag); return flag == 1; });
            drive.GetDataLogChnA(0, 4, ref first, ref last);
            // Channel A holds position; samples 0 and 4 are four periods apart, nominally 400
            // counts, and 300 to 600 leaves room for timer jitter.
            Assert.InRange(last - first, 300, 600);
            drive.GetDataLogChnB(0, 4, ref first, ref last);
            // Channel B holds velocity in RPM, constant at the jog's 60.
            Assert.Equal(new short[] { 60, 60 }, new[] { first, last });
            drive.GetDataLogChnC(0, 4, ref first, ref last);
            // Channel C is only called; channel D overwrites first and last before the check.
            drive.GetDataLogChnD(0, 4, ref first, ref last);
            // Channel D holds the status flag: enabled and moving, not done.
            Assert.Equal(1 | 2, last);
        }

        [Fact]
        public void AboutBoxOpensThroughTheHostsRequest()
        {
            Connect();
            int before = Application.OpenForms.Count;
            drive.ShowAboutBox();
            // The about box must add exactly one open form; it lands at index before, the first
            // slot after the forms already open, and is closed so later facts start from the same
            // count.
            Assert.Equal(before + 1, Application.OpenForms.Count);
            Application.OpenForms[before].Close();
        }

        /// <summary>
        /// Exposes AxHost's protected DetachSink so a fact can call it directly.
        /// </summary>
        class Detaching : AxPelreroDriverCmd
        {
            public void Detach()
            {
                DetachSink();
            }
        }

        [Fact]
        public void AFailedEventConnectionLeavesTheControlWorkingAndDetachingNeverThrows()
        {
            Detaching control = new Detaching();
            form.Controls.Add(control);
            form.Show();
            Assert.True(control.OpenCom(1, 115200, 8, 0, 0));
            control.Detach();
            // Detaching must not throw and must not cut the link: method calls still reach the
            // drive afterwards.
            Assert.True(control.EchoTesting());
        }
    }
}
