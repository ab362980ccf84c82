namespace FenlaNo
{
    using System;
    using System.Runtime.InteropServices;

    /// <summary>
    /// COM interop declaration of a dispatch interface (InterfaceType 2 is InterfaceIsIDispatch),
    /// so every call goes through IDispatch::Invoke by DispId rather than through a vtable.
    /// </summary>
    [ComImport]
    [TypeLibType((short) 0x1010), Guid("32FDBE96-582C-49A4-81D2-A6CF1B19C501"), InterfaceType((short) 2)]
    public interface _DPelreroDriverCmd
    {
        /// <summary>
        /// Member order here does not matter for dispatch, but each DispId must match the type
        /// library, so renumbering one sends calls to the wrong method.
        /// </summary>
        [DispId(1)]
        bool IsOpenCom();
        [DispId(2)]
        bool OpenCom(int ComNo, int Baud, short Data, short Parity, short Stop);
        [DispId(3)]
        void CloseCom();
        [DispId(4)]
        bool Base(short index);
        [DispId(5)]
        bool AddChoose(bool adChoose);
        [DispId(6)]
        bool EchoTesting();
        [DispId(7)]
        bool SendCommand(short command, short sParameter1, short sParameter2, ref short rParameter1, ref short rParameter2);
        [DispId(8)]
        short GetParameter(short parNumber, ref short rparData);
        [DispId(9)]
        short PutParameter(short parNumber, short parData);
        [DispId(10)]
        short SaveParameter();
        [DispId(11)]
        short PutEncoderCounterPerRound(int encoderCountPerRound);
        [DispId(12)]
        short PutDigitalOutput(short digOutNum, short digOutStatus);
        [DispId(13)]
        short GetDigitalOutput(short digOutNum, ref short digOutStatus);
        [DispId(14)]
        short GetDigitalInput(short digInNum, ref short digInStatus);
        [DispId(15)]
        short GetAnalogInput(ref short analogIn1, ref short analogIn2);
        [DispId(0x10)]
        short GetAnalogOutput(ref short analogOut1, ref short analogOut2);
        [DispId(0x11)]
        short PutAnalogOutput(short analogOut1, short analogOut2);
        [DispId(0x12)]
        short GetMotorEnableStatus(ref short motorStatus);
        [DispId(0x13)]
        short PutMotorEnableStatus(short motorStatus);
        [DispId(20)]
        short GetOperationMode(ref short OpMode);
        [DispId(0x15)]
        short PutOperationMode(short OpMode);
        [DispId(0x16)]
        short GetControlMode(ref short CoMode);
        [DispId(0x17)]
        short PutControlMode(short CoMode);
        [DispId(0x18)]
        short GetSProfileParameter(ref short SMaxVel, ref short SMaxAcc, ref short SMaxJerk);
        [DispId(0x19)]
        short PutSProfileParameter(short SMaxVel, short SMaxAcc, short SMaxJerk);
        [DispId(0x1a)]
        short GetTProfileParameter(ref short TMaxVel, ref short TAcc, ref short TDcc, ref short TReVel);
        [DispId(0x1b)]
        short PutTProfileParameter(short TMaxVel, short TAcc, short TDcc, short TReVel);
        [DispId(0x1c)]
        short MoveAbsolute(int moveDestination);
        [DispId(0x1d)]
        short MoveRelative(int moveDistant);
        [DispId(30)]
        short Go();
        [DispId(0x1f)]
        short Stop();
        [DispId(0x20)]
        short QuickStop();
        [DispId(0x21)]
        short GetProfileType(ref short profileType);
        [DispId(0x22)]
        short PutProfileType(short profileType);
        [DispId(0x23)]
        short GetStopDecelleration(ref short stopDcc, ref short quickStopDcc);
        [DispId(0x24)]
        short PutStopDecelleration(short stopDcc, short quickStopDcc);
        [DispId(0x25)]
        short GetStatusFlag(ref short status);
        [DispId(0x26)]
        bool SendCommand1(short command, float sParameter1, float sParameter2, ref float rParameter1, ref float rParameter2);
        [DispId(0x27)]
        short GetVelocity(ref float actualVelocity, ref float setpointVelocity);
        [DispId(40)]
        short GetPosition(ref int actualPosition, ref int setpointPosition);
        [DispId(0x29)]
        short GetCurrent(ref float actualCurrent, ref float setpointCurrent);
        [DispId(0x2a)]
        short ResetPosition();
        [DispId(0x2b)]
        short PutVelocitySetpoint(float velocitySetpoint);
        [DispId(0x2c)]
        short PutCurrentSetpoint(float currentSetpoint);
        [DispId(0x2d)]
        short TrigDataLog();
        [DispId(0x2e)]
        short GetDataLogChnA(short i, short j, ref short data1, ref short data2);
        [DispId(0x2f)]
        short GetDataLogChnB(short i, short j, ref short data1, ref short data2);
        [DispId(0x30)]
        short GetDataLogChnC(short i, short j, ref short data1, ref short data2);
        [DispId(0x31)]
        short GetDataLogChnD(short i, short j, ref short data1, ref short data2);
        [DispId(50)]
        short GetLogDataNumber(ref short logDataNumber);
        [DispId(0x33)]
        short PutLogDataNumber(short logDataNumber);
        [DispId(0x34)]
        short GetloggingCompleteFlag(ref short flag);
        [DispId(0x35)]
        short PutBrakeAction(short brakeStatus);
        [DispId(0x36)]
        short GetBrakeStatus(ref short brakeStatus);
        [DispId(0x37)]
        short ClearErrors();
        [DispId(0x38)]
        short GetError(ref int errorCode);
        [DispId(0x39)]
        short SeekLimit();
        [DispId(0x3a)]
        short SeekIndex();
        [DispId(0x3b)]
        short Homming();
        [DispId(60)]
        short ClearMotionFlags();
        [DispId(0x3d)]
        short Jog(short jogVelocity);
        [DispId(0x3e)]
        short PutDataLoggingSetting(short loggingEnable, short samplingTime, short trigger, short trigLevel, short trigMode, short posFactor);
        [DispId(0x3f)]
        short GetDataLoggingSetting(ref short loggingEnable, ref short samplingTime, ref short trigger, ref short trigLevel, ref short trigMode, ref short posFactor);
        [DispId(0x40)]
        short GetDoneFlag(ref short doneFlag, ref short nearDoneFlag);
        [DispId(0x41)]
        short EnableDoneFlag(ref short statusEnableDone, ref short statusEnableNearDone);
        [DispId(0x42)]
        short GetErrorDescriptionID(ref int errorCode, [MarshalAs(UnmanagedType.Struct)] ref object errorDescriptionID);
        [DispId(0x43)]
        bool AlarmNum(ref int AlarmNum);
        [DispId(0x44)]
        bool InputAddress(ref short driverNum);
        [DispId(0x45)]
        short GetSerialNumber(ref int serialNum);
        [DispId(70)]
        short GetVersionInformation(ref short rhardwareVersion, ref short rsoftwareVersion);
        [DispId(0x47)]
        short GetEncoderCounterPerRound(ref int encoderCountPerRound);
        [DispId(0x48)]
        short GetErrorDescription(short errorDescriptionID, [MarshalAs(UnmanagedType.Struct)] ref object errorDescription);
        [DispId(0x49)]
        bool SetTimeCont(int rt, int rm, int rc, int wm, int wc);
        /// <summary>
        /// DispId -552 is the standard DISPID_ABOUTBOX that ActiveX controls expose for their About
        /// dialog.
        /// </summary>
        [DispId(-552)]
        void AboutBox();
    }
}
