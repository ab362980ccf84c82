/*
 * Declares the COM interop surface that lets .NET code create and call an ActiveX control through
 * late-bound IDispatch calls. Its member names cover a COM port, parameters, digital and analog
 * I/O, motion profiles, data logging and errors. Managed code writes new PelreroDriverCmd(); the
 * CoClass link on that interface creates a PelreroDriverCmdClass COM object. Each call is sent to
 * the control by DispId through _DPelreroDriverCmd. The events interface declares no members, so
 * the control exposes no events that managed code can bind to.
 * _DPelreroDriverCmdEvents_EventProvider takes the control as an IConnectionPointContainer and
 * looks up that interface's connection point in Init, so Init must run before its fields are used.
 */
namespace FenlaNo
{

    /// <summary>
    /// InterfaceIsIDispatch makes the runtime call every member through IDispatch::Invoke using its
    /// DispId, not a vtable slot. The DispIds, not the declaration order, therefore decide which
    /// control method runs. Renaming a C# member leaves the call unchanged, while editing a DispId
    /// sends the call to a different control method. The ids run 1 to 73 without gaps, plus
    /// AboutBox.
    /// </summary>
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | System.Runtime.InteropServices.TypeLibTypeFlags.FDual)]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
    [System.Runtime.InteropServices.GuidAttribute("F9FD2E53-2F59-4D14-A7E6-55B752575960")]
    public interface _DPelreroDriverCmd
    {
        
        /// <summary>
        /// Takes no arguments. Over IDispatch the bool result travels as a VARIANT_BOOL, where true
        /// is -1 and false is 0, and the runtime converts it back to a C# bool.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        bool IsOpenCom();
        
        /// <summary>
        /// Arguments are matched by position, so the order ComNo, Baud, Data, Parity, Stop must be
        /// kept. Data, Parity and Stop are shorts, so a wider value needs a cast: in an unchecked
        /// context (short)40000 wraps to 40000 - 65536 = -25536 before the control receives it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        bool OpenCom(int ComNo, int Baud, short Data, short Parity, short Stop);
        
        /// <summary>
        /// Returns nothing, so the caller gets no success flag from this call. IsOpenCom is the
        /// member that reports a bool about the port.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        void CloseCom();
        
        /// <summary>
        /// Takes one short, index, and returns a bool.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        bool Base(short index);
        
        /// <summary>
        /// The bool argument is marshaled as a VARIANT_BOOL: true becomes -1 and false becomes 0 on
        /// the control's side.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        bool AddChoose(bool adChoose);
        
        /// <summary>
        /// Takes no arguments and reports its outcome only through the bool result.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        bool EchoTesting();
        
        /// <summary>
        /// Takes three shorts in and two ref shorts. C# requires rParameter1 and rParameter2 to be
        /// definitely assigned before the call. Their starting values are also sent, because ref
        /// arguments cross IDispatch as by-reference VARIANTs. SendCommand1 (DispId 38) has the
        /// same shape with float parameters.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(7)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        bool SendCommand(short command, short sParameter1, short sParameter2, ref short rParameter1, ref short rParameter2);
        
        /// <summary>
        /// The result comes back in two places: the short return value and rparData. The caller
        /// must assign rparData before the call because it is passed by ref.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(8)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        short GetParameter(short parNumber, ref short rparData);
        
        /// <summary>
        /// Both arguments are shorts, so parData is limited to -32768..32767. SaveParameter (DispId
        /// 10) is a separate call that takes no arguments.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(9)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        short PutParameter(short parNumber, short parData);
        
        /// <summary>
        /// Takes no arguments and returns a short.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(10)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        short SaveParameter();
        
        /// <summary>
        /// Takes an int, unlike most setters here, which take shorts. A value such as 100000 fits
        /// without a cast, whereas a short tops out at 32767. GetEncoderCounterPerRound (DispId 71)
        /// reads the value back as a ref int.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(11)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        short PutEncoderCounterPerRound(int encoderCountPerRound);
        
        /// <summary>
        /// Takes the output number and its status as two shorts, in that order. Swapping them still
        /// compiles because both have the same type.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(12)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        short PutDigitalOutput(short digOutNum, short digOutStatus);
        
        /// <summary>
        /// Reads one output: digOutNum goes in, and digOutStatus is passed by ref so the control
        /// can write the status back.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(13)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        short GetDigitalOutput(short digOutNum, ref short digOutStatus);
        
        /// <summary>
        /// Has the same shape as GetDigitalOutput but DispId 14. A call to the wrong one of the
        /// pair still compiles.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(14)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        short GetDigitalInput(short digInNum, ref short digInStatus);
        
        /// <summary>
        /// Has no input argument. Both channels come back through ref shorts, which the caller must
        /// initialize first.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(15)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        short GetAnalogInput(ref short analogIn1, ref short analogIn2);
        
        /// <summary>
        /// Mirrors GetAnalogInput with DispId 16. PutAnalogOutput (DispId 17) writes the same pair
        /// of shorts.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(16)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        short GetAnalogOutput(ref short analogOut1, ref short analogOut2);
        
        /// <summary>
        /// Passes the two outputs by value, so the control cannot change the caller's variables.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(17)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        short PutAnalogOutput(short analogOut1, short analogOut2);
        
        /// <summary>
        /// Reads a single short through ref. PutMotorEnableStatus (DispId 19) writes the same value
        /// type.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(18)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        short GetMotorEnableStatus(ref short motorStatus);
        
        /// <summary>
        /// Passes motorStatus as a short by value and returns a short.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(19)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        short PutMotorEnableStatus(short motorStatus);
        
        /// <summary>
        /// Reads one short through ref. PutOperationMode (DispId 21) is its write counterpart.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(20)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        short GetOperationMode(ref short OpMode);
        
        /// <summary>
        /// Takes OpMode as a short.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(21)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        short PutOperationMode(short OpMode);
        
        /// <summary>
        /// Reads one short through ref. PutControlMode (DispId 23) is its write counterpart.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(22)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        short GetControlMode(ref short CoMode);
        
        /// <summary>
        /// Takes CoMode as a short.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(23)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        short PutControlMode(short CoMode);
        
        /// <summary>
        /// The three ref shorts are positional: SMaxVel, SMaxAcc, SMaxJerk. Because all three share
        /// one type, a wrong order compiles and silently mixes up the values.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(24)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        short GetSProfileParameter(ref short SMaxVel, ref short SMaxAcc, ref short SMaxJerk);
        
        /// <summary>
        /// Writes the same three shorts in the same order that GetSProfileParameter reads them.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(25)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        short PutSProfileParameter(short SMaxVel, short SMaxAcc, short SMaxJerk);
        
        /// <summary>
        /// Four ref shorts in a fixed order: TMaxVel, TAcc, TDcc, TReVel. All must be assigned
        /// before the call.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(26)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        short GetTProfileParameter(ref short TMaxVel, ref short TAcc, ref short TDcc, ref short TReVel);
        
        /// <summary>
        /// Writes the four values in the same order that GetTProfileParameter returns them.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(27)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        short PutTProfileParameter(short TMaxVel, short TAcc, short TDcc, short TReVel);
        
        /// <summary>
        /// The destination is an int, so it covers -2147483648..2147483647 rather than the short
        /// range used by most other arguments.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(28)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        short MoveAbsolute(int moveDestination);
        
        /// <summary>
        /// moveDistant is an int, so it may be negative. For example, 3000000 fits without a cast,
        /// but it would not fit a short.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(29)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        short MoveRelative(int moveDistant);
        
        [System.Runtime.InteropServices.DispIdAttribute(30)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        short Go();
        
        /// <summary>
        /// Takes no arguments. PutStopDecelleration (DispId 36) writes two shorts whose names
        /// include stopDcc.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(31)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        short Stop();
        
        /// <summary>
        /// Takes no arguments. Its name pairs with the quickStopDcc value in
        /// Get/PutStopDecelleration.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(32)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        short QuickStop();
        
        /// <summary>
        /// Reads one short through ref. PutProfileType (DispId 34) writes it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(33)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        short GetProfileType(ref short profileType);
        
        /// <summary>
        /// Takes profileType as a short by value.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(34)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        short PutProfileType(short profileType);
        
        /// <summary>
        /// Both values come back through ref shorts in the order stopDcc, quickStopDcc.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(35)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        short GetStopDecelleration(ref short stopDcc, ref short quickStopDcc);
        
        /// <summary>
        /// Takes the same two shorts as GetStopDecelleration, in the same order.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(36)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        short PutStopDecelleration(short stopDcc, short quickStopDcc);
        
        /// <summary>
        /// The whole status travels as one ref short.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(37)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        short GetStatusFlag(ref short status);
        
        /// <summary>
        /// The float counterpart of SendCommand. A float has a 24-bit mantissa, so not every
        /// integer above 16777216 is exact: 16777217f is stored as 16777216. Both ref floats must
        /// be assigned before the call.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(38)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        bool SendCommand1(short command, float sParameter1, float sParameter2, ref float rParameter1, ref float rParameter2);
        
        /// <summary>
        /// Velocities travel as floats through two ref arguments in the order actual, setpoint.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(39)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        short GetVelocity(ref float actualVelocity, ref float setpointVelocity);
        
        /// <summary>
        /// Positions travel as ints, unlike velocity and current, which use floats. Both ref
        /// arguments must be assigned first.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(40)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        short GetPosition(ref int actualPosition, ref int setpointPosition);
        
        /// <summary>
        /// Same shape as GetVelocity: two ref floats, actual then setpoint.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(41)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        short GetCurrent(ref float actualCurrent, ref float setpointCurrent);
        
        /// <summary>
        /// Takes no arguments and returns a short.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(42)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        short ResetPosition();
        
        /// <summary>
        /// Passes the setpoint as a float by value.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(43)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        short PutVelocitySetpoint(float velocitySetpoint);
        
        /// <summary>
        /// Passes the setpoint as a float by value, with the same shape as PutVelocitySetpoint.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(44)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        short PutCurrentSetpoint(float currentSetpoint);
        
        /// <summary>
        /// Takes no arguments. The log-reading members are GetDataLogChnA to GetDataLogChnD.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(45)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        short TrigDataLog();
        
        /// <summary>
        /// GetDataLogChnA to GetDataLogChnD share one signature and differ only in DispId (46 to
        /// 49). A call to the wrong letter compiles and runs against another DispId.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(46)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        short GetDataLogChnA(short i, short j, ref short data1, ref short data2);
        
        /// <summary>
        /// Same signature as GetDataLogChnA, DispId 47.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(47)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        short GetDataLogChnB(short i, short j, ref short data1, ref short data2);
        
        /// <summary>
        /// Same signature as GetDataLogChnA, DispId 48.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(48)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        short GetDataLogChnC(short i, short j, ref short data1, ref short data2);
        
        /// <summary>
        /// Same signature as GetDataLogChnA, DispId 49.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(49)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        short GetDataLogChnD(short i, short j, ref short data1, ref short data2);
        
        /// <summary>
        /// Reads logDataNumber through ref. PutLogDataNumber (DispId 51) writes it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(50)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        short GetLogDataNumber(ref short logDataNumber);
        
        /// <summary>
        /// Takes logDataNumber as a short, so it is limited to 32767.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(51)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        short PutLogDataNumber(short logDataNumber);
        
        /// <summary>
        /// The lowercase "logging" is only the C# name. The control is reached by DispId 52, so
        /// respelling it affects C# callers only.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(52)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        short GetloggingCompleteFlag(ref short flag);
        
        /// <summary>
        /// Takes brakeStatus as a short. GetBrakeStatus (DispId 54) reads it back through ref.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(53)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        short PutBrakeAction(short brakeStatus);
        
        /// <summary>
        /// Reads brakeStatus through ref.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(54)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        short GetBrakeStatus(ref short brakeStatus);
        
        /// <summary>
        /// Takes no arguments and returns a short.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(55)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        short ClearErrors();
        
        /// <summary>
        /// The error code is an int passed by ref, wider than the short return value.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(56)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        short GetError(ref int errorCode);
        
        /// <summary>
        /// Takes no arguments, like SeekIndex and Homming that follow.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(57)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        short SeekLimit();
        
        /// <summary>
        /// Takes no arguments and returns a short.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(58)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        short SeekIndex();
        
        /// <summary>
        /// "Homming" is the C# name as declared. Dispatch uses DispId 59.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(59)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        short Homming();
        
        /// <summary>
        /// Takes no arguments and returns a short.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(60)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        short ClearMotionFlags();
        
        /// <summary>
        /// jogVelocity is a signed short, so it spans -32768..32767.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(61)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        short Jog(short jogVelocity);
        
        /// <summary>
        /// Six shorts passed by position in the order loggingEnable, samplingTime, trigger,
        /// trigLevel, trigMode, posFactor. GetDataLoggingSetting uses the same order.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(62)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        short PutDataLoggingSetting(short loggingEnable, short samplingTime, short trigger, short trigLevel, short trigMode, short posFactor);
        
        /// <summary>
        /// All six ref shorts must be assigned before the call, and they are returned in the same
        /// order PutDataLoggingSetting takes them.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(63)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        short GetDataLoggingSetting(ref short loggingEnable, ref short samplingTime, ref short trigger, ref short trigLevel, ref short trigMode, ref short posFactor);
        
        /// <summary>
        /// Returns doneFlag and nearDoneFlag through ref, in that order.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(64)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        short GetDoneFlag(ref short doneFlag, ref short nearDoneFlag);
        
        /// <summary>
        /// Both arguments are ref shorts, so the caller must assign them first, and the values may
        /// be changed on return.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(65)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        short EnableDoneFlag(ref short statusEnableDone, ref short statusEnableNearDone);
        
        /// <summary>
        /// UnmanagedType.Struct on an object parameter marshals it as a VARIANT. In/Out sends the
        /// caller's object and takes back whatever the control stores. Passing null sends VT_EMPTY.
        /// The returned object's runtime type depends on the VARIANT the control fills, so check it
        /// before casting.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(66)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        short GetErrorDescriptionID(ref int errorCode, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref object errorDescriptionID);
        
        /// <summary>
        /// The parameter shares the method's name, which C# allows. The int comes back through ref
        /// and the bool is the result.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(67)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        bool AlarmNum(ref int AlarmNum);
        
        /// <summary>
        /// Takes driverNum as a ref short and returns a bool.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(68)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        bool InputAddress(ref short driverNum);
        
        /// <summary>
        /// The serial number comes back as a ref int.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(69)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        short GetSerialNumber(ref int serialNum);
        
        /// <summary>
        /// Two ref shorts, hardware first and software second, as the names give.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(70)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        short GetVersionInformation(ref short rhardwareVersion, ref short rsoftwareVersion);
        
        /// <summary>
        /// Reads the int that PutEncoderCounterPerRound (DispId 11) takes.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(71)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        short GetEncoderCounterPerRound(ref int encoderCountPerRound);
        
        /// <summary>
        /// Takes errorDescriptionID as a short by value. The description comes back in a
        /// VARIANT-marshaled object with the same In/Out rules as GetErrorDescriptionID.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(72)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        short GetErrorDescription(short errorDescriptionID, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref object errorDescription);
        
        /// <summary>
        /// Takes five ints passed by position, rt, rm, rc, wm, wc, and returns a bool.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(73)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        bool SetTimeCont(int rt, int rm, int rc, int wm, int wc);
        
        /// <summary>
        /// The only member outside the ids 1 to 73. Hosts look it up by its reserved negative id
        /// regardless of its C# name.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-552)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        void AboutBox();
    }

    /// <summary>
    /// The outgoing (source) interface of the control. It is FHidden, so type browsers hide it, and
    /// it declares no members, so no event method exists to receive calls. Init reads the GUID
    /// given here to find the connection point.
    /// </summary>
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
    [System.Runtime.InteropServices.GuidAttribute("EB74AF76-8DB1-4FCB-B1E1-527C627FBFB6")]
    public interface _DPelreroDriverCmdEvents
    {
    }

    /// <summary>
    /// The managed event face that both PelreroDriverCmdClass and the event provider implement.
    /// With no events declared, it adds no add or remove accessors, so nothing here can subscribe
    /// to the control.
    /// </summary>
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible | System.Runtime.InteropServices.TypeLibTypeFlags.FDual | System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    public interface _DPelreroDriverCmdEvents_Event
    {
    }

    /// <summary>
    /// Because of CoClass, writing new PelreroDriverCmd() in C# creates PelreroDriverCmdClass.
    /// Its Guid is the same as the class's, so both must change together.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.CoClassAttribute(typeof(PelreroDriverCmdClass))]
    [System.Runtime.InteropServices.GuidAttribute("7177F954-BDD0-4CF6-A908-16E7436780CC")]
    public interface PelreroDriverCmd : _DPelreroDriverCmd, _DPelreroDriverCmdEvents_Event
    {
    }


    /// <summary>
    /// ComImport plus extern InternalCall members means no managed bodies exist: the runtime
    /// forwards each call to the COM object. The Guid is the CLSID used to create it, so the
    /// control must be registered on the machine; otherwise creation throws a COMException.
    /// FControl marks it as an ActiveX control and FCanCreate allows creation.
    /// ClassInterfaceType.None stops an automatic class interface. The ComSourceInterfaces string
    /// lists source interfaces by full name, separated and ended by null characters.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FControl | System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.ComSourceInterfacesAttribute("FenlaNo._DPelreroDriverCmdEvents\0\0")]
    [System.Runtime.InteropServices.GuidAttribute("7177F954-BDD0-4CF6-A908-16E7436780CC")]
    public class PelreroDriverCmdClass : _DPelreroDriverCmd, PelreroDriverCmd, _DPelreroDriverCmdEvents_Event
    {
        
        /// <summary>
        /// Each extern member here repeats its _DPelreroDriverCmd signature and DispId. The class
        /// implements that interface, so changing a signature here alone leaves the interface
        /// member unimplemented and the compiler reports it.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern bool IsOpenCom();
        
        /// <summary>
        /// Keep the parameter order and types equal to OpenCom on the interface; IDispatch passes
        /// them positionally.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern bool OpenCom(int ComNo, int Baud, short Data, short Parity, short Stop);
        
        /// <summary>
        /// Void over IDispatch, so no result is marshaled back.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern void CloseCom();
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern bool Base(short index);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern bool AddChoose(bool adChoose);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern bool EchoTesting();
        
        /// <summary>
        /// The ref shorts cross as by-reference VARIANTs, so changes the control makes show up in
        /// the caller's variables after the call returns.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(7)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern bool SendCommand(short command, short sParameter1, short sParameter2, ref short rParameter1, ref short rParameter2);
        
        /// <summary>
        /// DispId 8 must stay equal to GetParameter in the interface.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(8)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern short GetParameter(short parNumber, ref short rparData);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(9)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern short PutParameter(short parNumber, short parData);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(10)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern short SaveParameter();
        
        /// <summary>
        /// The int argument keeps the full 32-bit range across the call.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(11)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern short PutEncoderCounterPerRound(int encoderCountPerRound);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(12)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern short PutDigitalOutput(short digOutNum, short digOutStatus);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(13)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern short GetDigitalOutput(short digOutNum, ref short digOutStatus);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(14)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern short GetDigitalInput(short digInNum, ref short digInStatus);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(15)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern short GetAnalogInput(ref short analogIn1, ref short analogIn2);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(16)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern short GetAnalogOutput(ref short analogOut1, ref short analogOut2);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(17)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern short PutAnalogOutput(short analogOut1, short analogOut2);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(18)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern short GetMotorEnableStatus(ref short motorStatus);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(19)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern short PutMotorEnableStatus(short motorStatus);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(20)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern short GetOperationMode(ref short OpMode);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(21)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern short PutOperationMode(short OpMode);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(22)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern short GetControlMode(ref short CoMode);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(23)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern short PutControlMode(short CoMode);
        
        /// <summary>
        /// Three ref shorts, matched to the interface by position and type.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(24)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern short GetSProfileParameter(ref short SMaxVel, ref short SMaxAcc, ref short SMaxJerk);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(25)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern short PutSProfileParameter(short SMaxVel, short SMaxAcc, short SMaxJerk);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(26)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern short GetTProfileParameter(ref short TMaxVel, ref short TAcc, ref short TDcc, ref short TReVel);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(27)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern short PutTProfileParameter(short TMaxVel, short TAcc, short TDcc, short TReVel);
        
        /// <summary>
        /// The int destination is passed by value, so the control cannot change the caller's
        /// variable.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(28)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern short MoveAbsolute(int moveDestination);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(29)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern short MoveRelative(int moveDistant);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(30)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern short Go();
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(31)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern short Stop();
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(32)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern short QuickStop();
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(33)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern short GetProfileType(ref short profileType);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(34)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern short PutProfileType(short profileType);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(35)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern short GetStopDecelleration(ref short stopDcc, ref short quickStopDcc);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(36)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern short PutStopDecelleration(short stopDcc, short quickStopDcc);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(37)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern short GetStatusFlag(ref short status);
        
        /// <summary>
        /// The floats cross as 4-byte VARIANT floats, so precision is that of a C# float.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(38)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern bool SendCommand1(short command, float sParameter1, float sParameter2, ref float rParameter1, ref float rParameter2);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(39)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern short GetVelocity(ref float actualVelocity, ref float setpointVelocity);
        
        /// <summary>
        /// The only position reader. It uses ints where the velocity and current readers use
        /// floats.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(40)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern short GetPosition(ref int actualPosition, ref int setpointPosition);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(41)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern short GetCurrent(ref float actualCurrent, ref float setpointCurrent);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(42)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern short ResetPosition();
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(43)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern short PutVelocitySetpoint(float velocitySetpoint);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(44)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern short PutCurrentSetpoint(float currentSetpoint);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(45)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern short TrigDataLog();
        
        /// <summary>
        /// The four channel readers share this signature, so their DispIds 46 to 49 are the only
        /// thing telling them apart.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(46)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern short GetDataLogChnA(short i, short j, ref short data1, ref short data2);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(47)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern short GetDataLogChnB(short i, short j, ref short data1, ref short data2);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(48)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern short GetDataLogChnC(short i, short j, ref short data1, ref short data2);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(49)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern short GetDataLogChnD(short i, short j, ref short data1, ref short data2);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(50)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern short GetLogDataNumber(ref short logDataNumber);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(51)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern short PutLogDataNumber(short logDataNumber);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(52)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern short GetloggingCompleteFlag(ref short flag);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(53)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern short PutBrakeAction(short brakeStatus);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(54)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern short GetBrakeStatus(ref short brakeStatus);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(55)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern short ClearErrors();
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(56)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern short GetError(ref int errorCode);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(57)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern short SeekLimit();
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(58)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern short SeekIndex();
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(59)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern short Homming();
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(60)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern short ClearMotionFlags();
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(61)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern short Jog(short jogVelocity);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(62)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern short PutDataLoggingSetting(short loggingEnable, short samplingTime, short trigger, short trigLevel, short trigMode, short posFactor);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(63)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern short GetDataLoggingSetting(ref short loggingEnable, ref short samplingTime, ref short trigger, ref short trigLevel, ref short trigMode, ref short posFactor);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(64)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern short GetDoneFlag(ref short doneFlag, ref short nearDoneFlag);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(65)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern short EnableDoneFlag(ref short statusEnableDone, ref short statusEnableNearDone);
        
        /// <summary>
        /// MarshalAs(UnmanagedType.Struct) and the In/Out attributes must match the interface
        /// declaration for the object to travel as a VARIANT both ways.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(66)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern short GetErrorDescriptionID(ref int errorCode, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref object errorDescriptionID);
        
        /// <summary>
        /// The parameter name equals the method name, which is legal here as on the interface.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(67)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern bool AlarmNum(ref int AlarmNum);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(68)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern bool InputAddress(ref short driverNum);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(69)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern short GetSerialNumber(ref int serialNum);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(70)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern short GetVersionInformation(ref short rhardwareVersion, ref short rsoftwareVersion);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(71)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern short GetEncoderCounterPerRound(ref int encoderCountPerRound);
        
        /// <summary>
        /// Same VARIANT marshaling for the ref object as on GetErrorDescriptionID.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(72)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern short GetErrorDescription(short errorDescriptionID, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.OutAttribute()] ref object errorDescription);
        
        /// <summary>
        /// Five ints, positional, ending the consecutive DispIds at 73.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(73)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern bool SetTimeCont(int rt, int rm, int rc, int wm, int wc);
        
        /// <summary>
        /// DispId -552 is the standard OLE About-box id, the same as AboutBox in _DPelreroDriverCmd.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(-552)]
        [System.Runtime.InteropServices.PreserveSigAttribute()]
        public virtual extern void AboutBox();
    }

    /// <summary>
    /// A sink object for the events interface. ClassInterfaceType.None gives it no automatic class
    /// interface, and because the interface is empty it has no handler methods to receive calls.
    /// </summary>
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public sealed class _DPelreroDriverCmdEvents_SinkHelper : _DPelreroDriverCmdEvents
    {
        /// <summary>
        /// A public int that starts at 0, kept per sink object.
        /// </summary>
        public int m_dwCookie;

        /// <summary>
        /// Internal, so only code in this assembly can create a sink helper.
        /// </summary>
        internal _DPelreroDriverCmdEvents_SinkHelper()
        {
            // Sets the same value an int field already defaults to, so the cookie reads 0 until
            // something assigns it.
            m_dwCookie = 0;
        }
    }

    internal sealed partial class _DPelreroDriverCmdEvents_EventProvider : _DPelreroDriverCmdEvents_Event, System.IDisposable
    {
        /// <summary>
        /// Set once by the constructor from the object passed in. Init depends on it.
        /// </summary>
        private global::System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// An untyped ArrayList, so entries come back as object and need a cast. It stays null
        /// until Init runs.
        /// </summary>
        private global::System.Collections.ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Filled by FindConnectionPoint in Init and null before then.
        /// </summary>
        private global::System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// Must run after the constructor and before either m_ConnectionPoint or
        /// m_aEventSinkHelpers is used, because the constructor sets neither.
        /// </summary>
        private void Init()
            {
            // The IID of the outgoing interface the control fires.
            System.Guid g = typeof(_DPelreroDriverCmdEvents).GUID;
            // The interop signature returns void, so a failing HRESULT, such as the container
            // having no point for this IID, surfaces as a COMException. If
            // m_ConnectionPointContainer is null, this line throws a NullReferenceException
            // instead.
            m_ConnectionPointContainer.FindConnectionPoint(ref g, out m_ConnectionPoint);
            // Created only after the lookup succeeds, so if FindConnectionPoint throws, the list
            // stays null.
            m_aEventSinkHelpers = new System.Collections.ArrayList();
            }

        /// <summary>
        /// Only stores the container. The connection-point lookup waits for Init.
        /// </summary>
        public _DPelreroDriverCmdEvents_EventProvider(object container)
            {
            // For a COM object this cast queries for IConnectionPointContainer and throws
            // InvalidCastException if the object lacks it. A null container passes the cast, and
            // the failure comes later, in Init.
            m_ConnectionPointContainer = (global::System.Runtime.InteropServices.ComTypes.IConnectionPointContainer) container;
            }

        /// <summary>
        /// Runs the finalization cleanup right away.
        /// </summary>
        public void Dispose()
            {
            // Finalize is a plain method here, since C# lets no destructor share its name: the GC
            // never runs this cleanup, only Dispose does.
            Finalize();
            // With no destructor, this only tells the GC there is nothing left to run.
            System.GC.SuppressFinalize(this);
            }

    }

}
