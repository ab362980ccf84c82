// A stand-in for the drive's ActiveX control (CLSID 7177F954-BDD0-4CF6-A908-16E7436780CC) and
// for the servo drive it talks to over the serial port; neither is on this machine. It is a
// simulated drive with its state in memory, made by CreateObject("FenlaNo.PelreroDriverCmd") in
// AxPelreroDriverCmd. Its own identity: serial number 20261216, hardware and software version 1.
namespace DriveStandIn
{
    using System;
    using System.Collections.Generic;
    using System.Diagnostics;
    using System.Runtime.InteropServices;
    using System.Threading;

    [ProgId("FenlaNo.PelreroDriverCmd")]
    public class SimulatedDrive : FenlaNo._DPelreroDriverCmd
    {
        const int SerialNumber = 20261216;
        const short HardwareVersion = 1, SoftwareVersion = 1;
        const int MotorReleased = 1;

        bool open;
        int baud;
        short dataBits, parity, stopBits;
        short address;
        bool addressing;
        readonly int[] timeouts = new int[5];
        readonly Dictionary<short, short> parameters = new Dictionary<short, short>();
        readonly Dictionary<short, short> digitalOutputs = new Dictionary<short, short>();
        short analogOut1, analogOut2;
        int encoderCountPerRound = 10000;
        short motorEnable, brake, operationMode, controlMode, profileType;
        short sMaxVel, sMaxAcc, sMaxJerk, tMaxVel, tAcc, tDcc, tReVel, stopDcc, quickStopDcc;
        float currentSetpoint;
        int error;
        short doneEnabled = 1, nearDoneEnabled = 1;
        bool motionFlagsCleared;

        // Motion: a run starts at startPosition at runStart (seconds on clock) with runRpm; a run
        // toward the setpoint ends at target, the setpoint when it started; any other runs until
        // it is halted.
        readonly Stopwatch clock = Stopwatch.StartNew();
        double startPosition, runStart, runRpm, moveDistance;
        bool toSetpoint;
        int target;
        int setpointPosition;

        readonly short[] loggingSetting = new short[6];
        short logDataNumber;
        readonly List<short[]> log = new List<short[]>();
        Timer logTimer;

        bool Echo()
        {
            return open && baud == 115200 && dataBits == 8 && parity == 0 && stopBits == 0;
        }

        double ActualPosition()
        {
            double position = startPosition + runRpm * encoderCountPerRound / 60.0 * (clock.Elapsed.TotalSeconds - runStart);
            if (toSetpoint && (runRpm > 0 ? position >= target : runRpm < 0 && position <= target))
            {
                return target;
            }
            return position;
        }

        bool Moving()
        {
            return runRpm != 0 && (!toSetpoint || ActualPosition() != target);
        }

        float ActualVelocity()
        {
            return Moving() ? (float)runRpm : 0;
        }

        float ActualCurrent()
        {
            return motorEnable != 0 ? currentSetpoint : 0;
        }

        void Run(double rpm, bool toward)
        {
            startPosition = ActualPosition();
            runStart = clock.Elapsed.TotalSeconds;
            runRpm = rpm;
            toSetpoint = toward;
            target = setpointPosition;
            motionFlagsCleared = false;
        }

        // Go, Jog and the like: a released motor doesn't move, and the drive holds error 1.
        short Start(double rpm, bool toward)
        {
            if (motorEnable == 0)
            {
                error = MotorReleased;
                return 1;
            }
            Run(rpm, toward);
            return 0;
        }

        short StatusFlag()
        {
            short done = 0, nearDone = 0;
            DoneFlags(ref done, ref nearDone);
            return (short)((motorEnable != 0 ? 1 : 0) | (Moving() ? 2 : 0) | (done != 0 ? 4 : 0) | (error != 0 ? 8 : 0));
        }

        void DoneFlags(ref short done, ref short nearDone)
        {
            double remaining = Math.Abs(setpointPosition - ActualPosition());
            bool idle = !motionFlagsCleared && (toSetpoint || runRpm == 0);
            done = (short)(idle && doneEnabled != 0 && remaining == 0 ? 1 : 0);
            nearDone = (short)(idle && nearDoneEnabled != 0 && remaining <= 0.01 * Math.Abs(moveDistance) ? 1 : 0);
        }

        void Sample(object state)
        {
            lock (log)
            {
                if (log.Count >= logDataNumber)
                {
                    logTimer.Dispose();
                    return;
                }
                log.Add(new short[] { unchecked((short)(int)ActualPosition()), (short)ActualVelocity(), (short)ActualCurrent(), StatusFlag() });
            }
        }

        short LogData(int channel, short i, short j, ref short data1, ref short data2)
        {
            lock (log)
            {
                if (!Echo() || i < 0 || j < 0 || i >= log.Count || j >= log.Count)
                {
                    return -1;
                }
                data1 = log[i][channel];
                data2 = log[j][channel];
                return 0;
            }
        }

        public bool IsOpenCom()
        {
            return open;
        }

        public bool OpenCom(int ComNo, int Baud, short Data, short Parity, short Stop)
        {
            open = ComNo >= 1;
            baud = Baud;
            dataBits = Data;
            parity = Parity;
            stopBits = Stop;
            return open;
        }

        public void CloseCom()
        {
            open = false;
        }

        public bool Base(short index)
        {
            if (!Echo()) return false;
            address = index;
            return true;
        }

        public bool AddChoose(bool adChoose)
        {
            if (!Echo()) return false;
            addressing = adChoose;
            return true;
        }

        public bool EchoTesting()
        {
            return Echo();
        }

        public bool SendCommand(short command, short sParameter1, short sParameter2, ref short rParameter1, ref short rParameter2)
        {
            if (!Echo()) return false;
            rParameter1 = sParameter1;
            rParameter2 = sParameter2;
            return true;
        }

        public short GetParameter(short parNumber, ref short rparData)
        {
            if (!Echo()) return -1;
            parameters.TryGetValue(parNumber, out rparData);
            return 0;
        }

        public short PutParameter(short parNumber, short parData)
        {
            if (!Echo()) return -1;
            parameters[parNumber] = parData;
            return 0;
        }

        public short SaveParameter()
        {
            return (short)(Echo() ? 0 : -1);
        }

        public short PutEncoderCounterPerRound(int encoderCountPerRound)
        {
            if (!Echo()) return -1;
            this.encoderCountPerRound = encoderCountPerRound;
            return 0;
        }

        public short PutDigitalOutput(short digOutNum, short digOutStatus)
        {
            if (!Echo()) return -1;
            digitalOutputs[digOutNum] = digOutStatus;
            return 0;
        }

        public short GetDigitalOutput(short digOutNum, ref short digOutStatus)
        {
            if (!Echo()) return -1;
            digitalOutputs.TryGetValue(digOutNum, out digOutStatus);
            return 0;
        }

        // The inputs are wired in loopback to the outputs of the same number.
        public short GetDigitalInput(short digInNum, ref short digInStatus)
        {
            return GetDigitalOutput(digInNum, ref digInStatus);
        }

        public short GetAnalogInput(ref short analogIn1, ref short analogIn2)
        {
            return GetAnalogOutput(ref analogIn1, ref analogIn2);
        }

        public short GetAnalogOutput(ref short analogOut1, ref short analogOut2)
        {
            if (!Echo()) return -1;
            analogOut1 = this.analogOut1;
            analogOut2 = this.analogOut2;
            return 0;
        }

        public short PutAnalogOutput(short analogOut1, short analogOut2)
        {
            if (!Echo()) return -1;
            this.analogOut1 = analogOut1;
            this.analogOut2 = analogOut2;
            return 0;
        }

        public short GetMotorEnableStatus(ref short motorStatus)
        {
            if (!Echo()) return -1;
            motorStatus = motorEnable;
            return 0;
        }

        public short PutMotorEnableStatus(short motorStatus)
        {
            if (!Echo()) return -1;
            motorEnable = motorStatus;
            if (motorStatus == 0)
            {
                Run(0, false);
            }
            return 0;
        }

        public short GetOperationMode(ref short OpMode)
        {
            if (!Echo()) return -1;
            OpMode = operationMode;
            return 0;
        }

        public short PutOperationMode(short OpMode)
        {
            if (!Echo()) return -1;
            operationMode = OpMode;
            return 0;
        }

        public short GetControlMode(ref short CoMode)
        {
            if (!Echo()) return -1;
            CoMode = controlMode;
            return 0;
        }

        public short PutControlMode(short CoMode)
        {
            if (!Echo()) return -1;
            controlMode = CoMode;
            return 0;
        }

        public short GetSProfileParameter(ref short SMaxVel, ref short SMaxAcc, ref short SMaxJerk)
        {
            if (!Echo()) return -1;
            SMaxVel = sMaxVel;
            SMaxAcc = sMaxAcc;
            SMaxJerk = sMaxJerk;
            return 0;
        }

        public short PutSProfileParameter(short SMaxVel, short SMaxAcc, short SMaxJerk)
        {
            if (!Echo()) return -1;
            sMaxVel = SMaxVel;
            sMaxAcc = SMaxAcc;
            sMaxJerk = SMaxJerk;
            return 0;
        }

        public short GetTProfileParameter(ref short TMaxVel, ref short TAcc, ref short TDcc, ref short TReVel)
        {
            if (!Echo()) return -1;
            TMaxVel = tMaxVel;
            TAcc = tAcc;
            TDcc = tDcc;
            TReVel = tReVel;
            return 0;
        }

        public short PutTProfileParameter(short TMaxVel, short TAcc, short TDcc, short TReVel)
        {
            if (!Echo()) return -1;
            tMaxVel = TMaxVel;
            tAcc = TAcc;
            tDcc = TDcc;
            tReVel = TReVel;
            return 0;
        }

        public short MoveAbsolute(int moveDestination)
        {
            if (!Echo()) return -1;
            setpointPosition = moveDestination;
            return 0;
        }

        public short MoveRelative(int moveDistant)
        {
            if (!Echo()) return -1;
            setpointPosition += moveDistant;
            return 0;
        }

        // Runs to the setpoint at the S-profile maximum velocity.
        public short Go()
        {
            if (!Echo()) return -1;
            moveDistance = setpointPosition - ActualPosition();
            return Start(Math.Sign(moveDistance) * Math.Abs((int)sMaxVel), true);
        }

        public short Stop()
        {
            if (!Echo()) return -1;
            Run(0, false);
            return 0;
        }

        public short QuickStop()
        {
            return Stop();
        }

        public short GetProfileType(ref short profileType)
        {
            if (!Echo()) return -1;
            profileType = this.profileType;
            return 0;
        }

        public short PutProfileType(short profileType)
        {
            if (!Echo()) return -1;
            this.profileType = profileType;
            return 0;
        }

        public short GetStopDecelleration(ref short stopDcc, ref short quickStopDcc)
        {
            if (!Echo()) return -1;
            stopDcc = this.stopDcc;
            quickStopDcc = this.quickStopDcc;
            return 0;
        }

        public short PutStopDecelleration(short stopDcc, short quickStopDcc)
        {
            if (!Echo()) return -1;
            this.stopDcc = stopDcc;
            this.quickStopDcc = quickStopDcc;
            return 0;
        }

        public short GetStatusFlag(ref short status)
        {
            if (!Echo()) return -1;
            status = StatusFlag();
            return 0;
        }

        public bool SendCommand1(short command, float sParameter1, float sParameter2, ref float rParameter1, ref float rParameter2)
        {
            if (!Echo()) return false;
            rParameter1 = sParameter1;
            rParameter2 = sParameter2;
            return true;
        }

        public short GetVelocity(ref float actualVelocity, ref float setpointVelocity)
        {
            if (!Echo()) return -1;
            actualVelocity = ActualVelocity();
            setpointVelocity = (float)runRpm;
            return 0;
        }

        public short GetPosition(ref int actualPosition, ref int setpointPosition)
        {
            if (!Echo()) return -1;
            actualPosition = (int)Math.Round(ActualPosition());
            setpointPosition = this.setpointPosition;
            return 0;
        }

        public short GetCurrent(ref float actualCurrent, ref float setpointCurrent)
        {
            if (!Echo()) return -1;
            actualCurrent = ActualCurrent();
            setpointCurrent = currentSetpoint;
            return 0;
        }

        public short ResetPosition()
        {
            if (!Echo()) return -1;
            Run(0, false);
            startPosition = 0;
            setpointPosition = 0;
            return 0;
        }

        // Runs at the given RPM until it is stopped.
        public short PutVelocitySetpoint(float velocitySetpoint)
        {
            if (!Echo()) return -1;
            return Start(velocitySetpoint, false);
        }

        public short PutCurrentSetpoint(float currentSetpoint)
        {
            if (!Echo()) return -1;
            this.currentSetpoint = currentSetpoint;
            return 0;
        }

        // Records the set number of samples, one each sampling time (ms), from the motion model.
        public short TrigDataLog()
        {
            if (!Echo()) return -1;
            lock (log)
            {
                log.Clear();
                if (logTimer != null)
                {
                    logTimer.Dispose();
                }
                logTimer = new Timer(Sample, null, 0, Math.Max(1, (int)loggingSetting[1]));
            }
            return 0;
        }

        public short GetDataLogChnA(short i, short j, ref short data1, ref short data2)
        {
            return LogData(0, i, j, ref data1, ref data2);
        }

        public short GetDataLogChnB(short i, short j, ref short data1, ref short data2)
        {
            return LogData(1, i, j, ref data1, ref data2);
        }

        public short GetDataLogChnC(short i, short j, ref short data1, ref short data2)
        {
            return LogData(2, i, j, ref data1, ref data2);
        }

        public short GetDataLogChnD(short i, short j, ref short data1, ref short data2)
        {
            return LogData(3, i, j, ref data1, ref data2);
        }

        public short GetLogDataNumber(ref short logDataNumber)
        {
            if (!Echo()) return -1;
            logDataNumber = this.logDataNumber;
            return 0;
        }

        public short PutLogDataNumber(short logDataNumber)
        {
            if (!Echo()) return -1;
            this.logDataNumber = logDataNumber;
            return 0;
        }

        public short GetloggingCompleteFlag(ref short flag)
        {
            if (!Echo()) return -1;
            lock (log)
            {
                flag = (short)(logTimer != null && log.Count >= logDataNumber ? 1 : 0);
            }
            return 0;
        }

        public short PutBrakeAction(short brakeStatus)
        {
            if (!Echo()) return -1;
            brake = brakeStatus;
            return 0;
        }

        public short GetBrakeStatus(ref short brakeStatus)
        {
            if (!Echo()) return -1;
            brakeStatus = brake;
            return 0;
        }

        public short ClearErrors()
        {
            if (!Echo()) return -1;
            error = 0;
            return 0;
        }

        public short GetError(ref int errorCode)
        {
            if (!Echo()) return -1;
            errorCode = error;
            return 0;
        }

        // Homming, SeekLimit and SeekIndex run to position 0.
        public short SeekLimit()
        {
            if (!Echo()) return -1;
            setpointPosition = 0;
            return Go();
        }

        public short SeekIndex()
        {
            return SeekLimit();
        }

        public short Homming()
        {
            return SeekLimit();
        }

        public short ClearMotionFlags()
        {
            if (!Echo()) return -1;
            motionFlagsCleared = true;
            return 0;
        }

        public short Jog(short jogVelocity)
        {
            return PutVelocitySetpoint(jogVelocity);
        }

        public short PutDataLoggingSetting(short loggingEnable, short samplingTime, short trigger, short trigLevel, short trigMode, short posFactor)
        {
            if (!Echo()) return -1;
            new short[] { loggingEnable, samplingTime, trigger, trigLevel, trigMode, posFactor }.CopyTo(loggingSetting, 0);
            return 0;
        }

        public short GetDataLoggingSetting(ref short loggingEnable, ref short samplingTime, ref short trigger, ref short trigLevel, ref short trigMode, ref short posFactor)
        {
            if (!Echo()) return -1;
            loggingEnable = loggingSetting[0];
            samplingTime = loggingSetting[1];
            trigger = loggingSetting[2];
            trigLevel = loggingSetting[3];
            trigMode = loggingSetting[4];
            posFactor = loggingSetting[5];
            return 0;
        }

        public short GetDoneFlag(ref short doneFlag, ref short nearDoneFlag)
        {
            if (!Echo()) return -1;
            DoneFlags(ref doneFlag, ref nearDoneFlag);
            return 0;
        }

        // Turns the done and near-done flags on (1) or off (0).
        public short EnableDoneFlag(ref short statusEnableDone, ref short statusEnableNearDone)
        {
            if (!Echo()) return -1;
            doneEnabled = statusEnableDone;
            nearDoneEnabled = statusEnableNearDone;
            return 0;
        }

        public short GetErrorDescriptionID(ref int errorCode, ref object errorDescriptionID)
        {
            if (!Echo()) return -1;
            errorDescriptionID = (short)errorCode;
            return 0;
        }

        public bool AlarmNum(ref int AlarmNum)
        {
            if (!Echo()) return false;
            AlarmNum = error != 0 ? 1 : 0;
            return true;
        }

        public bool InputAddress(ref short driverNum)
        {
            if (!Echo()) return false;
            driverNum = address;
            return true;
        }

        public short GetSerialNumber(ref int serialNum)
        {
            if (!Echo()) return -1;
            serialNum = SerialNumber;
            return 0;
        }

        public short GetVersionInformation(ref short rhardwareVersion, ref short rsoftwareVersion)
        {
            if (!Echo()) return -1;
            rhardwareVersion = HardwareVersion;
            rsoftwareVersion = SoftwareVersion;
            return 0;
        }

        public short GetEncoderCounterPerRound(ref int encoderCountPerRound)
        {
            if (!Echo()) return -1;
            encoderCountPerRound = this.encoderCountPerRound;
            return 0;
        }

        public short GetErrorDescription(short errorDescriptionID, ref object errorDescription)
        {
            if (!Echo()) return -1;
            errorDescription = errorDescriptionID == 0 ? "No error" : errorDescriptionID == MotorReleased ? "Motor released" : "Unknown error";
            return 0;
        }

        public bool SetTimeCont(int rt, int rm, int rc, int wm, int wc)
        {
            if (!Echo()) return false;
            new int[] { rt, rm, rc, wm, wc }.CopyTo(timeouts, 0);
            return true;
        }

        public void AboutBox()
        {
            new System.Windows.Forms.Form { Text = "Simulated drive (stand-in from stubs/)" }.Show();
        }
    }
}
