/*
 * Exposes an ActiveX control's dispatch interface as ordinary .NET methods on a Windows Forms
 * control that can be dropped on a form. Each public member first checks that the typed interface
 * reference exists, then forwards its arguments to the same-named interface method and hands back
 * whatever the control returns, with ref arguments carrying values out. That reference is set once
 * the control is created: on Windows through AxHost's attach step, elsewhere by creating the COM
 * object directly when the handle is requested. A separate sink object is connected to the
 * control's event interface so events can reach this host.
 */
namespace AxFenlaNo
{
    /// <summary>
    /// The CLSID here must match the string given to the base constructor, since AxHost uses it to
    /// create the ActiveX control when the handle is made.
    /// </summary>
    [System.Windows.Forms.AxHost.ClsidAttribute("{7177f954-bdd0-4cf6-a908-16e7436780cc}")]
    [System.ComponentModel.DesignTimeVisible(true)]
    public class AxPelreroDriverCmd : System.Windows.Forms.AxHost
    {
        /// <summary>
        /// Typed reference to the hosted control. It is null from construction until
        /// AttachInterfaces runs (off Windows, CreateHandle), so no member may be called from the
        /// constructor or before the control has been created on its form.
        /// </summary>
        private FenlaNo._DPelreroDriverCmd ocx;
        /// <summary>
        /// Created in CreateSink and held here so the object COM calls back into stays referenced
        /// for as long as the connection is open.
        /// </summary>
        private AxPelreroDriverCmdEventMulticaster eventMulticaster;
        /// <summary>
        /// Stays null until CreateSink connects successfully; DetachSink calls Disconnect on it.
        /// </summary>
        private System.Windows.Forms.AxHost.ConnectionPointCookie cookie;
        /// <summary>
        /// Only registers the about-box handler; the ActiveX control itself is not created here, so
        /// ocx is still null when this returns.
        /// </summary>
        public AxPelreroDriverCmd() : 
                base("7177f954-bdd0-4cf6-a908-16e7436780cc")
        {
            // Routes AxHost's about-box request to the AboutBox member below, which throws
            // InvalidActiveXStateException if ocx has not been assigned yet.
            this.SetAboutBoxDelegate(new System.Windows.Forms.AxHost.AboutBoxDelegate(this.AboutBox));
        }
        /// <summary>
        /// Both flags are passed by reference: the values the caller supplies go to the control,
        /// and whatever the control writes back replaces them when the call returns.
        /// </summary>
        public virtual short EnableDoneFlag(ref short statusEnableDone, ref short statusEnableNearDone)
        {
            // Every wrapper member opens with this guard. The exception carries the member name
            // and MethodInvoke, so its message names the call that was made before the control
            // existed.
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("EnableDoneFlag", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The short result is the control's own return code, passed back unchanged; no wrapper
            // member checks or translates it.
            return this.ocx.EnableDoneFlag(ref statusEnableDone, ref statusEnableNearDone);
        }
        /// <summary>
        /// The description id comes back as an object (a COM VARIANT), but GetErrorDescription
        /// takes a short id, so a value read here has to be converted to short before it is passed
        /// there.
        /// </summary>
        public virtual short GetErrorDescriptionID(ref int errorCode, ref object errorDescriptionID)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetErrorDescriptionID", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // errorCode is also passed by reference, so the control may overwrite the caller's
            // value as well as filling errorDescriptionID.
            return this.ocx.GetErrorDescriptionID(ref errorCode, ref errorDescriptionID);
        }
        /// <summary>
        /// Unlike most of the Get and Put members, which return a short code, this one returns the
        /// control's bool result directly.
        /// </summary>
        public virtual bool AlarmNum(ref int alarmNum)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AlarmNum", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.AlarmNum(ref alarmNum);
        }
        /// <summary>
        /// driverNum is a 16-bit value passed by reference; whatever the control writes back is
        /// visible to the caller after the call.
        /// </summary>
        public virtual bool InputAddress(ref System.Int16 driverNum)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("InputAddress", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.InputAddress(ref driverNum);
        }
        /// <summary>
        /// serialNum is a 32-bit int, while most other outputs on this control are 16-bit.
        /// </summary>
        public virtual short GetSerialNumber(ref int serialNum)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetSerialNumber", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetSerialNumber(ref serialNum);
        }
        /// <summary>
        /// Fills two 16-bit outputs in one call; the short result is the control's status code, not
        /// a version number.
        /// </summary>
        public virtual short GetVersionInformation(ref System.Int16 rhardwareVersion, ref System.Int16 rsoftwareVersion)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetVersionInformation", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetVersionInformation(ref rhardwareVersion, ref rsoftwareVersion);
        }
        /// <summary>
        /// Reads the value that PutEncoderCounterPerRound writes; both use a 32-bit int.
        /// </summary>
        public virtual short GetEncoderCounterPerRound(ref int encoderCountPerRound)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetEncoderCounterPerRound", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetEncoderCounterPerRound(ref encoderCountPerRound);
        }
        /// <summary>
        /// Takes the id by value as a short and writes the text into an object, so the caller must
        /// check the runtime type before using it as a string.
        /// </summary>
        public virtual short GetErrorDescription(short errorDescriptionID, ref object errorDescription)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetErrorDescription", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetErrorDescription(errorDescriptionID, ref errorDescription);
        }
        /// <summary>
        /// The five ints are passed by value, in the order given, to the control's method of the
        /// same name; the bool result comes straight from the control.
        /// </summary>
        public virtual bool SetTimeCont(int rt, int rm, int rc, int wm, int wc)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetTimeCont", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.SetTimeCont(rt, rm, rc, wm, wc);
        }
        /// <summary>
        /// Also reached through the delegate registered in the constructor, so an about-box request
        /// made before the control exists throws rather than doing nothing.
        /// </summary>
        public virtual void AboutBox()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AboutBox", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.AboutBox();
        }
        /// <summary>
        /// Reads back the value set by PutProfileType; both use a 16-bit value.
        /// </summary>
        public virtual short GetProfileType(ref System.Int16 profileType)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetProfileType", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetProfileType(ref profileType);
        }
        /// <summary>
        /// profileType is passed by value; the short result is the control's code for the write.
        /// </summary>
        public virtual short PutProfileType(short profileType)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PutProfileType", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.PutProfileType(profileType);
        }
        /// <summary>
        /// Returns the two decelerations as separate 16-bit outputs in the same order that
        /// PutStopDecelleration takes them.
        /// </summary>
        public virtual short GetStopDecelleration(ref System.Int16 stopDcc, ref System.Int16 quickStopDcc)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetStopDecelleration", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetStopDecelleration(ref stopDcc, ref quickStopDcc);
        }
        /// <summary>
        /// The argument order must match GetStopDecelleration: the normal stop value first, the
        /// quick-stop value second.
        /// </summary>
        public virtual short PutStopDecelleration(short stopDcc, short quickStopDcc)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PutStopDecelleration", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.PutStopDecelleration(stopDcc, quickStopDcc);
        }
        /// <summary>
        /// status is a single 16-bit output that the control overwrites.
        /// </summary>
        public virtual short GetStatusFlag(ref System.Int16 status)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetStatusFlag", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetStatusFlag(ref status);
        }
        /// <summary>
        /// Uses float arguments where SendCommand uses 16-bit ones, and likewise returns the
        /// control's bool result; the two float outputs are written back through ref.
        /// </summary>
        public virtual bool SendCommand1(short command, float sParameter1, float sParameter2, ref float rParameter1, ref float rParameter2)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SendCommand1", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.SendCommand1(command, sParameter1, sParameter2, ref rParameter1, ref rParameter2);
        }
        /// <summary>
        /// Both velocities come back as floats in one call, actual first and setpoint second.
        /// </summary>
        public virtual short GetVelocity(ref float actualVelocity, ref float setpointVelocity)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetVelocity", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetVelocity(ref actualVelocity, ref setpointVelocity);
        }
        /// <summary>
        /// Positions come back as 32-bit ints, unlike the float velocity and current readings.
        /// </summary>
        public virtual short GetPosition(ref int actualPosition, ref int setpointPosition)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetPosition", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetPosition(ref actualPosition, ref setpointPosition);
        }
        /// <summary>
        /// Same shape as GetVelocity: actual value first, setpoint second, both floats.
        /// </summary>
        public virtual short GetCurrent(ref float actualCurrent, ref float setpointCurrent)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetCurrent", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetCurrent(ref actualCurrent, ref setpointCurrent);
        }
        /// <summary>
        /// Takes no arguments, so whatever it resets is decided by the control; the short code is
        /// returned unchanged.
        /// </summary>
        public virtual short ResetPosition()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ResetPosition", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ResetPosition();
        }
        /// <summary>
        /// Takes a float, matching the float setpoint that GetVelocity reports.
        /// </summary>
        public virtual short PutVelocitySetpoint(float velocitySetpoint)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PutVelocitySetpoint", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.PutVelocitySetpoint(velocitySetpoint);
        }
        /// <summary>
        /// Takes a float, matching the float setpoint that GetCurrent reports.
        /// </summary>
        public virtual short PutCurrentSetpoint(float currentSetpoint)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PutCurrentSetpoint", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.PutCurrentSetpoint(currentSetpoint);
        }
        /// <summary>
        /// Takes no arguments; the short result is the control's code.
        /// </summary>
        public virtual short TrigDataLog()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TrigDataLog", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.TrigDataLog();
        }
        /// <summary>
        /// i and j go to the control by value and two 16-bit values come back. The four channel
        /// readers A to D differ only in which control method they call.
        /// </summary>
        public virtual short GetDataLogChnA(short i, short j, ref System.Int16 data1, ref System.Int16 data2)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetDataLogChnA", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetDataLogChnA(i, j, ref data1, ref data2);
        }
        /// <summary>
        /// Same arguments and outputs as GetDataLogChnA, but calls the control's channel B method.
        /// </summary>
        public virtual short GetDataLogChnB(short i, short j, ref System.Int16 data1, ref System.Int16 data2)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetDataLogChnB", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetDataLogChnB(i, j, ref data1, ref data2);
        }
        /// <summary>
        /// Same arguments and outputs as GetDataLogChnA, but calls the control's channel C method.
        /// </summary>
        public virtual short GetDataLogChnC(short i, short j, ref System.Int16 data1, ref System.Int16 data2)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetDataLogChnC", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetDataLogChnC(i, j, ref data1, ref data2);
        }
        /// <summary>
        /// Same arguments and outputs as GetDataLogChnA, but calls the control's channel D method.
        /// </summary>
        public virtual short GetDataLogChnD(short i, short j, ref System.Int16 data1, ref System.Int16 data2)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetDataLogChnD", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetDataLogChnD(i, j, ref data1, ref data2);
        }
        /// <summary>
        /// Reads back the 16-bit value that PutLogDataNumber writes.
        /// </summary>
        public virtual short GetLogDataNumber(ref System.Int16 logDataNumber)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetLogDataNumber", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetLogDataNumber(ref logDataNumber);
        }
        /// <summary>
        /// logDataNumber is passed by value as a 16-bit short.
        /// </summary>
        public virtual short PutLogDataNumber(short logDataNumber)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PutLogDataNumber", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.PutLogDataNumber(logDataNumber);
        }
        /// <summary>
        /// flag is overwritten by the control; the returned short is the call's status code,
        /// separate from the flag.
        /// </summary>
        public virtual short GetloggingCompleteFlag(ref System.Int16 flag)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetloggingCompleteFlag", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetloggingCompleteFlag(ref flag);
        }
        /// <summary>
        /// brakeStatus is passed by value; GetBrakeStatus reads the brake state through a ref of
        /// the same type.
        /// </summary>
        public virtual short PutBrakeAction(short brakeStatus)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PutBrakeAction", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.PutBrakeAction(brakeStatus);
        }
        public virtual short GetBrakeStatus(ref System.Int16 brakeStatus)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetBrakeStatus", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetBrakeStatus(ref brakeStatus);
        }
        /// <summary>
        /// Takes no arguments and returns the control's short code unchanged.
        /// </summary>
        public virtual short ClearErrors()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ClearErrors", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ClearErrors();
        }
        /// <summary>
        /// errorCode is a 32-bit int, the same type that GetErrorDescriptionID takes.
        /// </summary>
        public virtual short GetError(ref int errorCode)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetError", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetError(ref errorCode);
        }
        /// <summary>
        /// This and the other no-argument motion commands below each return only the control's
        /// short code.
        /// </summary>
        public virtual short SeekLimit()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SeekLimit", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.SeekLimit();
        }
        public virtual short SeekIndex()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SeekIndex", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.SeekIndex();
        }
        public virtual short Homming()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Homming", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Homming();
        }
        public virtual short ClearMotionFlags()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ClearMotionFlags", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ClearMotionFlags();
        }
        /// <summary>
        /// jogVelocity is a 16-bit short, not the float used by PutVelocitySetpoint.
        /// </summary>
        public virtual short Jog(short jogVelocity)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Jog", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Jog(jogVelocity);
        }
        /// <summary>
        /// The six settings are passed by value in this order, which is the same order
        /// GetDataLoggingSetting uses to return them.
        /// </summary>
        public virtual short PutDataLoggingSetting(short loggingEnable, short samplingTime, short trigger, short trigLevel, short trigMode, short posFactor)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PutDataLoggingSetting", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.PutDataLoggingSetting(loggingEnable, samplingTime, trigger, trigLevel, trigMode, posFactor);
        }
        /// <summary>
        /// Each of the six 16-bit arguments is overwritten by the control, in the same order
        /// PutDataLoggingSetting takes them.
        /// </summary>
        public virtual short GetDataLoggingSetting(ref System.Int16 loggingEnable, ref System.Int16 samplingTime, ref System.Int16 trigger, ref System.Int16 trigLevel, ref System.Int16 trigMode, ref System.Int16 posFactor)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetDataLoggingSetting", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetDataLoggingSetting(ref loggingEnable, ref samplingTime, ref trigger, ref trigLevel, ref trigMode, ref posFactor);
        }
        /// <summary>
        /// Returns the two flags that EnableDoneFlag takes, in the same order.
        /// </summary>
        public virtual short GetDoneFlag(ref System.Int16 doneFlag, ref System.Int16 nearDoneFlag)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetDoneFlag", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetDoneFlag(ref doneFlag, ref nearDoneFlag);
        }
        /// <summary>
        /// Returns the control's bool directly; it does not check the wrapper's own state beyond
        /// the ocx guard.
        /// </summary>
        public virtual bool IsOpenCom()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IsOpenCom", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.IsOpenCom();
        }
        /// <summary>
        /// Port number and baud rate are 32-bit ints, and the data, parity and stop settings are
        /// shorts. All of them are passed to the control unchanged, and its bool result is
        /// returned.
        /// </summary>
        public virtual bool OpenCom(int comNo, int baud, short data, short parity, short stop)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("OpenCom", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.OpenCom(comNo, baud, data, parity, stop);
        }
        /// <summary>
        /// Returns nothing, so nothing here reports whether closing worked; IsOpenCom can be called
        /// afterwards to check.
        /// </summary>
        public virtual void CloseCom()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CloseCom", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.CloseCom();
        }
        /// <summary>
        /// index is passed by value and the control's bool result is returned unchanged.
        /// </summary>
        public virtual bool Base(short index)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Base", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Base(index);
        }
        /// <summary>
        /// adChoose is passed by value and the control's bool result is returned unchanged.
        /// </summary>
        public virtual bool AddChoose(bool adChoose)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AddChoose", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.AddChoose(adChoose);
        }
        /// <summary>
        /// Takes no arguments and returns the control's bool result directly.
        /// </summary>
        public virtual bool EchoTesting()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("EchoTesting", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.EchoTesting();
        }
        /// <summary>
        /// The 16-bit version of SendCommand1: two short inputs by value and two short outputs
        /// written back through ref.
        /// </summary>
        public virtual bool SendCommand(short command, short sParameter1, short sParameter2, ref System.Int16 rParameter1, ref System.Int16 rParameter2)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SendCommand", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.SendCommand(command, sParameter1, sParameter2, ref rParameter1, ref rParameter2);
        }
        /// <summary>
        /// parNumber selects the value by the control's numbering; the data comes back through
        /// rparData.
        /// </summary>
        public virtual short GetParameter(short parNumber, ref System.Int16 rparData)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetParameter", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetParameter(parNumber, ref rparData);
        }
        /// <summary>
        /// parNumber and parData are both passed by value as 16-bit shorts.
        /// </summary>
        public virtual short PutParameter(short parNumber, short parData)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PutParameter", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.PutParameter(parNumber, parData);
        }
        /// <summary>
        /// Takes no arguments; which values it acts on is decided inside the control.
        /// </summary>
        public virtual short SaveParameter()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SaveParameter", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.SaveParameter();
        }
        /// <summary>
        /// encoderCountPerRound is a 32-bit int, matching GetEncoderCounterPerRound.
        /// </summary>
        public virtual short PutEncoderCounterPerRound(int encoderCountPerRound)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PutEncoderCounterPerRound", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.PutEncoderCounterPerRound(encoderCountPerRound);
        }
        /// <summary>
        /// digOutNum and digOutStatus are passed by value; GetDigitalOutput reads the same output
        /// number back.
        /// </summary>
        public virtual short PutDigitalOutput(short digOutNum, short digOutStatus)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PutDigitalOutput", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.PutDigitalOutput(digOutNum, digOutStatus);
        }
        /// <summary>
        /// digOutNum goes in by value and the status comes back through ref.
        /// </summary>
        public virtual short GetDigitalOutput(short digOutNum, ref System.Int16 digOutStatus)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetDigitalOutput", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetDigitalOutput(digOutNum, ref digOutStatus);
        }
        /// <summary>
        /// digInNum goes in by value and the status comes back through ref.
        /// </summary>
        public virtual short GetDigitalInput(short digInNum, ref System.Int16 digInStatus)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetDigitalInput", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetDigitalInput(digInNum, ref digInStatus);
        }
        /// <summary>
        /// Both analog inputs are read in one call and come back as 16-bit values.
        /// </summary>
        public virtual short GetAnalogInput(ref System.Int16 analogIn1, ref System.Int16 analogIn2)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetAnalogInput", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetAnalogInput(ref analogIn1, ref analogIn2);
        }
        /// <summary>
        /// Reads the two analog outputs in the same order that PutAnalogOutput takes them.
        /// </summary>
        public virtual short GetAnalogOutput(ref System.Int16 analogOut1, ref System.Int16 analogOut2)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetAnalogOutput", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetAnalogOutput(ref analogOut1, ref analogOut2);
        }
        /// <summary>
        /// Both analog outputs are written in one call; the order matches GetAnalogOutput.
        /// </summary>
        public virtual short PutAnalogOutput(short analogOut1, short analogOut2)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PutAnalogOutput", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.PutAnalogOutput(analogOut1, analogOut2);
        }
        /// <summary>
        /// Reads back the 16-bit value that PutMotorEnableStatus writes.
        /// </summary>
        public virtual short GetMotorEnableStatus(ref System.Int16 motorStatus)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetMotorEnableStatus", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetMotorEnableStatus(ref motorStatus);
        }
        /// <summary>
        /// motorStatus is passed by value; its meaning is defined by the control.
        /// </summary>
        public virtual short PutMotorEnableStatus(short motorStatus)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PutMotorEnableStatus", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.PutMotorEnableStatus(motorStatus);
        }
        /// <summary>
        /// Reads back the 16-bit value that PutOperationMode writes.
        /// </summary>
        public virtual short GetOperationMode(ref System.Int16 opMode)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetOperationMode", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetOperationMode(ref opMode);
        }
        /// <summary>
        /// opMode is passed by value as a 16-bit short.
        /// </summary>
        public virtual short PutOperationMode(short opMode)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PutOperationMode", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.PutOperationMode(opMode);
        }
        /// <summary>
        /// Reads back the 16-bit value that PutControlMode writes.
        /// </summary>
        public virtual short GetControlMode(ref System.Int16 coMode)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetControlMode", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetControlMode(ref coMode);
        }
        /// <summary>
        /// coMode is passed by value as a 16-bit short.
        /// </summary>
        public virtual short PutControlMode(short coMode)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PutControlMode", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.PutControlMode(coMode);
        }
        /// <summary>
        /// The three values come back in the same order that PutSProfileParameter takes them.
        /// </summary>
        public virtual short GetSProfileParameter(ref System.Int16 sMaxVel, ref System.Int16 sMaxAcc, ref System.Int16 sMaxJerk)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetSProfileParameter", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetSProfileParameter(ref sMaxVel, ref sMaxAcc, ref sMaxJerk);
        }
        /// <summary>
        /// The three shorts are passed by value in this order.
        /// </summary>
        public virtual short PutSProfileParameter(short sMaxVel, short sMaxAcc, short sMaxJerk)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PutSProfileParameter", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.PutSProfileParameter(sMaxVel, sMaxAcc, sMaxJerk);
        }
        /// <summary>
        /// The four values come back in the same order that PutTProfileParameter takes them.
        /// </summary>
        public virtual short GetTProfileParameter(ref System.Int16 tMaxVel, ref System.Int16 tAcc, ref System.Int16 tDcc, ref System.Int16 tReVel)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetTProfileParameter", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetTProfileParameter(ref tMaxVel, ref tAcc, ref tDcc, ref tReVel);
        }
        /// <summary>
        /// The four shorts are passed by value in this order.
        /// </summary>
        public virtual short PutTProfileParameter(short tMaxVel, short tAcc, short tDcc, short tReVel)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PutTProfileParameter", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.PutTProfileParameter(tMaxVel, tAcc, tDcc, tReVel);
        }
        /// <summary>
        /// moveDestination is a 32-bit int, the same type GetPosition reports positions in.
        /// </summary>
        public virtual short MoveAbsolute(int moveDestination)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MoveAbsolute", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.MoveAbsolute(moveDestination);
        }
        /// <summary>
        /// moveDistant is a 32-bit int, passed by value.
        /// </summary>
        public virtual short MoveRelative(int moveDistant)
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MoveRelative", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.MoveRelative(moveDistant);
        }
        /// <summary>
        /// Takes no arguments and returns the control's short code.
        /// </summary>
        public virtual short Go()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Go", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Go();
        }
        /// <summary>
        /// Stop and QuickStop are separate control methods, matching the two values that
        /// PutStopDecelleration takes.
        /// </summary>
        public virtual short Stop()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Stop", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Stop();
        }
        public virtual short QuickStop()
        {
            if ((this.ocx == null))
            {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("QuickStop", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.QuickStop();
        }
        /// <summary>
        /// AxHost calls this to connect events. Any failure in it is swallowed, so the control
        /// still works without events.
        /// </summary>
        protected override void CreateSink()
        {
            try
            {
                // A new multicaster is made on each call and replaces the previous one, because
                // the cookie below must be given this instance.
                this.eventMulticaster = new AxPelreroDriverCmdEventMulticaster(this);
                // Connects the multicaster to the control's event source for
                // _DPelreroDriverCmdEvents. This uses ocx, so it depends on AttachInterfaces having
                // assigned it first. If the connection throws, the exception is discarded, cookie
                // stays null and no events reach this host. The control's methods still work,
                // because they go through ocx and not through the sink.
                this.cookie = new System.Windows.Forms.AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(FenlaNo._DPelreroDriverCmdEvents));
            }
            catch (System.Exception )
            {
            }
        }
        /// <summary>
        /// If CreateSink failed or never ran, cookie is null, and Disconnect throws a
        /// NullReferenceException that the catch below discards.
        /// </summary>
        protected override void DetachSink()
        {
            try
            {
                // cookie is not cleared after disconnecting, so the field keeps the old reference
                // until CreateSink assigns a new one.
                this.cookie.Disconnect();
            }
            catch (System.Exception )
            {
            }
        }
        /// <summary>
        /// Runs before any wrapper member can succeed, because it is the only place ocx is
        /// assigned on Windows.
        /// </summary>
        protected override void AttachInterfaces()
        {
            // The try keeps a failed cast from escaping into AxHost's creation sequence.
            try
            {
                // This is the only place ocx is assigned on Windows. If GetOcx returns an object
                // that does not implement _DPelreroDriverCmd, the cast throws, the exception is
                // discarded and ocx stays null. Every wrapper member below then throws
                // InvalidActiveXStateException instead of reaching the driver.
                this.ocx = ((FenlaNo._DPelreroDriverCmd)(this.GetOcx()));
            }
            catch (System.Exception )
            {
            }
        }
        /// <summary>
        /// AxHost can host an ActiveX control only on Windows. Elsewhere the control is created
        /// once through CreateObject by the ProgId of the CoClass in FenlaNo, with no window of its
        /// own and no event sink: there ConnectionPointCookie throws from its constructor and
        /// again from its finalizer, which ends the process.
        /// </summary>
        protected override void CreateHandle()
        {
            // Win32NT is the platform value on NT-based Windows; on other systems the code below
            // runs instead of AxHost's own window creation.
            if ((System.Environment.OSVersion.Platform == System.PlatformID.Win32NT))
            {
                // On Windows, AxHost's own creation path runs, which in turn calls
                // AttachInterfaces to assign ocx.
                base.CreateHandle();
                // The return keeps the CreateObject path below from also running on Windows.
                return;
            }
            // A repeated handle request reuses the object already created instead of making a
            // second COM instance.
            if ((this.ocx != null))
            {
                return;
            }
            // The ProgId passed to CreateObject names the class to create; the empty second
            // argument means no server name is given.
            try
            {
                // As in AttachInterfaces, a failure is discarded and ocx stays null.
                this.ocx = ((FenlaNo._DPelreroDriverCmd)(Microsoft.VisualBasic.Interaction.CreateObject("FenlaNo.PelreroDriverCmd", "")));
            }
            catch (System.Exception )
            {
            }
        }
        /// <summary>
        /// Off Windows the control has no window to show or hide.
        /// </summary>
        protected override void SetVisibleCore(bool value)
        {
            // Visibility changes are passed to AxHost only on Windows; elsewhere the requested
            // value is ignored.
            if ((System.Environment.OSVersion.Platform == System.PlatformID.Win32NT))
            {
                base.SetVisibleCore(value);
            }
        }
    }
    /// <summary>
    /// With ClassInterfaceType.None, COM sees only the _DPelreroDriverCmdEvents interface that this
    /// class implements. ConnectionPointCookie connects the control's event source to that
    /// interface.
    /// </summary>
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class AxPelreroDriverCmdEventMulticaster : FenlaNo._DPelreroDriverCmdEvents
    {
        /// <summary>
        /// The hosting control, given once in the constructor.
        /// </summary>
        private AxPelreroDriverCmd parent;
        /// <summary>
        /// Called from CreateSink with the control that owns the event connection.
        /// </summary>
        public AxPelreroDriverCmdEventMulticaster(AxPelreroDriverCmd parent)
        {
            // The reference is stored without a null check.
            this.parent = parent;
        }
    }
}
