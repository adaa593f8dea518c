namespace MMI32Lib {
    
    
    /// <summary>
    /// Runtime-callable wrapper for a licensed ActiveX control. FLicensed means the control checks
    /// a license when it is created, so plain creation can fail where a licensed host succeeds.
    /// FControl marks it as a control meant to be sited in a host window, not a free-standing
    /// object.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("3545EAE8-AEB4-11D1-8826-0020AF715404")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate | System.Runtime.InteropServices.TypeLibTypeFlags.FLicensed | System.Runtime.InteropServices.TypeLibTypeFlags.FControl)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.ComSourceInterfacesAttribute("MMI32Lib._DMMI32Events\0\0")]
    public class MMI32Class : MMI32Lib._DMMI32, MMI32Lib.MMI32, MMI32Lib._DMMI32Events_Event {
        
        /// <summary>
        /// PreserveSig on every member means the native return value is handed back as is. A
        /// failure shows up as a false, zero or empty result rather than as an exception, so
        /// callers must check what comes back.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(8)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.VariantBool)]
        public virtual extern bool UpdateData();
        
        /// <summary>
        /// Takes a 16-bit list index, so an index held as an int must be narrowed first, and
        /// nothing above 32767 can be expressed. The VARIANT_BOOL result maps 0 to false and
        /// VARIANT_TRUE, which is -1, to true.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(9)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.VariantBool)]
        public virtual extern bool RemoveListVar(short nIndex);
        
        /// <summary>
        /// The name crosses as a BSTR. The marshaller allocates a native copy for the call and
        /// frees it afterwards, so the managed string is left unchanged, and a null string is sent
        /// as a null BSTR.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(10)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.VariantBool)]
        public virtual extern bool ReplaceVar(short nIndex, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string szVarName);
        
        /// <summary>
        /// Has no parameters, so whatever it acts on must already be held by the control instance.
        /// This wrapper keeps no list of its own to pass along.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(11)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.VariantBool)]
        public virtual extern bool CommitList();
        
        /// <summary>
        /// Sends no arguments, like CommitList. Since the wrapper holds no list state, the bool
        /// result is the only thing the caller learns from the call.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(12)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.VariantBool)]
        public virtual extern bool DeleteList();
        
        /// <summary>
        /// Takes the same three shorts, in the same order, as RegisterScreen. All three share one
        /// type, so a swapped pair compiles without warning and only the argument order keeps them
        /// apart.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(13)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.VariantBool)]
        public virtual extern bool QueryScreenType(short nType, short nPersonality, short nDDN);
        
        /// <summary>
        /// The VARIANT result becomes a managed object whose runtime type follows the variant type
        /// returned. For example, VT_I4 arrives as int, VT_R8 as double, VT_BSTR as string and
        /// VT_EMPTY as null, so test or convert it before casting.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(14)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
        public virtual extern object Value(short nIndex);
        
        /// <summary>
        /// This overload takes a short, so it sits beside object.GetType() rather than replacing
        /// it. A call with no argument still returns the managed type; only GetType(someShort)
        /// reaches the control.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(15)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern short GetType(short nIndex);
        
        /// <summary>
        /// Looks a value up by name rather than by list index. The VARIANT result converts as in
        /// Value, so a VT_NULL result arrives as DBNull.Value, not as null, and a plain null check
        /// will not catch it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(16)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
        public virtual extern object GetValue([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string szVarName);
        
        /// <summary>
        /// vVal crosses as a VARIANT, so the managed type of the object picks the variant type
        /// sent. For example, an int becomes VT_I4 and a double becomes VT_R8.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(17)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.VariantBool)]
        public virtual extern bool SetValue([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string szVarName, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] object vVal);
        
        /// <summary>
        /// Index-based counterpart of SetValue. A null object is sent as VT_EMPTY, and a value type
        /// is boxed first, so a short argument goes as VT_I2 while an int literal goes as VT_I4.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(18)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.VariantBool)]
        public virtual extern bool SetListValue(short nIndex, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] object vVal);
        
        /// <summary>
        /// Has the same BSTR-in, VARIANT-out shape as GetValue and GetGlobalValue. The three differ
        /// only by DispId (16, 19 and 20), so calling the wrong one is not caught at compile time.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(19)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
        public virtual extern object GetLocalValue([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string szVarName);
        
        [System.Runtime.InteropServices.DispIdAttribute(20)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
        public virtual extern object GetGlobalValue([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string szVarName);
        
        /// <summary>
        /// For an object holding a DateTime the marshaller sends VT_DATE, a bool goes as VT_BOOL
        /// and a decimal as VT_DECIMAL. Choose the managed type with that in mind.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(21)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.VariantBool)]
        public virtual extern bool SetGlobalValue([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string szVarName, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] object vVal);
        
        /// <summary>
        /// Uses the order nType, nPersonality, nDDN, the same as QueryScreenType. TerminateScreen
        /// takes nDDN first and nType second, so copying arguments between these calls needs care.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(22)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.VariantBool)]
        public virtual extern bool RegisterScreen(short nType, short nPersonality, short nDDN);
        
        /// <summary>
        /// The message crosses as a length-prefixed BSTR, so embedded null characters are kept in
        /// it. Native code that reads it as a plain C string would still stop at the first one.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(23)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.VariantBool)]
        public virtual extern bool LogAction([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string szMsg);
        
        /// <summary>
        /// Returns a 16-bit status code rather than a bool, so compare it against a number, not
        /// against true.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(24)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern short TerminateScreen(short nDDN, short nType);
        
        /// <summary>
        /// Takes only nDDN and returns a short, like TerminateScreen. Check the result against
        /// numbers in the same way rather than treating it as a bool.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(25)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern short TerminateAllScreens(short nDDN);
        
        /// <summary>
        /// Takes no arguments, unlike RegisterScreen. Nothing from the registering call needs to be
        /// kept on the managed side to make this call, but it must go to the same control instance.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(26)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.VariantBool)]
        public virtual extern bool UnRegisterScreen();
        
        /// <summary>
        /// All three arguments are plain shorts with no enum type, so the compiler cannot tell a
        /// key code from a target or a source. This wrapper passes any value from -32768 to 32767
        /// on as is.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(27)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.VariantBool)]
        public virtual extern bool SendKeyPress(short nKeyCode, short nSendTo, short nSource);
        
        /// <summary>
        /// DispIds are not grouped by scope: GetLocalValue is 19 but SetLocalValue is 28. Code that
        /// dispatches by number must take each id from its own attribute and not count from a
        /// neighbour.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(28)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.VariantBool)]
        public virtual extern bool SetLocalValue([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string szVarName, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] object vVal);
        
        /// <summary>
        /// Returns a 16-bit index into the control's variable list. The same index form is used by
        /// Value, GetType, SetListValue, ReplaceVar and RemoveListVar.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(29)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.I2)]
        public virtual extern short AddListVar([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string szVarName);
        
        /// <summary>
        /// Takes no parameters and returns a 32-bit int with no marshalling attribute, so the
        /// default 4-byte integer form is used.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(30)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern int GetDatabaseID();
        
        /// <summary>
        /// Unlike its neighbours, this bool return carries no VariantBool attribute, so it uses the
        /// runtime's default bool marshalling. The four ref shorts are filled in by the control, so
        /// pass writable variables and read them only after the call.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(31)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool GetScreenPosition(short nDDN, short nType, ref short x, ref short y, ref short w, ref short h);
        
        /// <summary>
        /// Has the same name-in, short-out shape as AddListVar and AddGlobalListVar. The explicit
        /// I2 return matches the managed short, so the value is neither widened nor narrowed on
        /// return.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(32)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.I2)]
        public virtual extern short AddLocalListVar([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string szVarName);
        
        /// <summary>
        /// The returned short can go unchanged to the short-index members. If it is stored in an
        /// int, it must be cast back with (short) before those calls, which truncates anything
        /// outside -32768 to 32767.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(33)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.I2)]
        public virtual extern short AddGlobalListVar([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string szVarName);
        
        /// <summary>
        /// Takes a 32-bit trend id. StopTrendUpdates uses the same int type, so an id kept from
        /// here passes to it without conversion. The NewTrendHistory and NewTrendData events are
        /// subscribed separately from this call.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(34)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.VariantBool)]
        public virtual extern bool GetTrendHistory([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string szVarName, int nTrendId);
        
        /// <summary>
        /// fVal is written back by the control. Its value is only meaningful when the call returns
        /// true.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(35)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.VariantBool)]
        public virtual extern bool GetTrendDataPoint([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string szVarName, double dTime, ref float fVal);
        
        /// <summary>
        /// Leaves managed handlers alone. Anything added to NewTrendData or NewTrendHistory stays
        /// attached until it is removed with -=.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(36)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.VariantBool)]
        public virtual extern bool StopTrendUpdates(int nTrendId);
        
        /// <summary>
        /// Uses 32-bit ints where SendKeyPress uses shorts, so 40000 fits here but not there. An
        /// unchecked cast of 40000 to short gives 40000 - 65536 = -25536.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(37)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.VariantBool)]
        public virtual extern bool SendKbdCmd(int nCmd, int nParam1, int nParam2);
        
        /// <summary>
        /// Returns void and takes nothing, so the caller gets no result to inspect after the call.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(38)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void ClickMouse();
        
        /// <summary>
        /// Pairs by name with StopAlarmInfo, and both take no arguments. Attach handlers to
        /// AddAlarmPoints, AlarmData, DelAlarmPoints and NewAlarmList before calling, so they are
        /// in place for anything raised during or right after the call.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(39)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.VariantBool)]
        public virtual extern bool RequestAlarmInfo();
        
        /// <summary>
        /// Like StopTrendUpdates, it leaves handlers on the alarm events attached on the managed
        /// side. Remove them with -= once they should no longer run.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(40)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.VariantBool)]
        public virtual extern bool StopAlarmInfo();
        
        /// <summary>
        /// This call and UnLockAlarmData go straight to the control. Nothing in this class enforces
        /// that they are called in pairs.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(41)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void LockAlarmData();
        
        /// <summary>
        /// To keep the pair balanced even when work between them throws, put this call in a finally
        /// block after LockAlarmData.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(42)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void UnLockAlarmData();
        
        /// <summary>
        /// The index and id spaces are separate. Convert an index with this call before passing it
        /// to members that take nAlarmId.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(43)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern int AlarmIdFromIndex(int nIndex);
        
        /// <summary>
        /// Takes the int id form plus an attribute number. The VARIANT result's managed type varies
        /// with the attribute, for example string for VT_BSTR or int for VT_I4, so inspect it
        /// before casting.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(44)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)]
        public virtual extern object GetAlarmAttribute(int nAlarmId, int nAttrNum);
        
        /// <summary>
        /// nNumAttributes and the three object arguments are passed by reference and overwritten by
        /// the control. Each object comes back as a VARIANT whose contents depend on the control,
        /// so check its type before casting.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(45)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.VariantBool)]
        public virtual extern bool GetAlarmData(int nAlarmId, ref int nNumAttributes, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object PV, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object AlmStus, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object AckStus);
        
        /// <summary>
        /// Has the same int-index, int-result shape as AlarmIdFromIndex, so mixing the two up
        /// compiles cleanly. Check each call site against its DispId, 46 here and 43 there.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(46)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern int GetDelAlmPoint(int nIndex);
        
        /// <summary>
        /// The id here is a short, while the other alarm members use int ids. Any value passed in
        /// must fit in 16 bits.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(47)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.VariantBool)]
        public virtual extern bool AckAlm(short nAlarmId);
        
        /// <summary>
        /// Has no parameters, so it cannot be told which alarms to include, and any selection must
        /// come from state the control keeps. AckAlm, by contrast, names one alarm by a short id.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(48)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.VariantBool)]
        public virtual extern bool SendAckList();
        
        /// <summary>
        /// Three numeric kinds cross here: ints, one double and two BSTRs. The argument order must
        /// match the control's definition, since the call is dispatched positionally under DispId
        /// 49.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(49)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.VariantBool)]
        public virtual extern bool SendScreenMessage(int nDDN, int nScreenType, int nPersonality, int nVertID, int nMsgKey, int nParam1, int nParam2, double dParam1, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string szParam1, [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string szParam2);
        
        /// <summary>
        /// Passes a name in and returns only a bool. There is no out parameter or string return, so
        /// no name can come back to the caller through this member.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(50)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.VariantBool)]
        public virtual extern bool QueryScreenName([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string szAppName);
        
        /// <summary>
        /// The return is an int, although the list members take a short index. A result above 32767
        /// will not fit into those members.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(51)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern int GetVarIndexByName([System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string szVarName);
        
        /// <summary>
        /// Returns an 8-byte double by value. No parameter selects what is read, so the result
        /// depends only on the control instance the call is made on.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(52)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern double QueryLargeChange();
        
        /// <summary>
        /// Has the same shape as QueryLargeChange, with DispId 53 instead of 52. Swapping the two
        /// calls compiles and runs, so check the name at each call site.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(53)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern double QuerySmallChange();
        
        /// <summary>
        /// DispId -552 is the standard automation id for an About box. Hosts may call it by that
        /// number alone, so the id must stay as it is.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-552)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void AboutBox();

        /// <summary>
        /// The ComSourceInterfaces string is a null-separated list ending in a double null, and
        /// here it names a single source interface. Each event is extern and comes from
        /// _DMMI32Events_Event, so add and remove are handled by the runtime, not by any field in
        /// this class.
        /// </summary>
        public virtual extern event _DMMI32Events_NewListDataEventHandler NewListData;
        /// <summary>
        /// This is an incoming event, unlike the outgoing calls SendKeyPress and SendKbdCmd. Its
        /// handler's arguments are fixed by _DMMI32Events_KeyboardKeyPressEventHandler.
        /// </summary>
        public virtual extern event _DMMI32Events_KeyboardKeyPressEventHandler KeyboardKeyPress;
        /// <summary>
        /// Shares a word with TerminateScreen and TerminateAllScreens but is something a handler
        /// receives. Attaching a handler here calls neither of those methods.
        /// </summary>
        public virtual extern event _DMMI32Events_TerminateEventHandler Terminate;
        /// <summary>
        /// Connect and disconnect are separate events with separate delegate types, so a handler on
        /// one never receives the other.
        /// </summary>
        public virtual extern event _DMMI32Events_SMasterConnectEventHandler SMasterConnect;
        /// <summary>
        /// Attach to this as well as SMasterConnect to follow both directions of the change.
        /// </summary>
        public virtual extern event _DMMI32Events_SMasterDisConnectEventHandler SMasterDisConnect;
        /// <summary>
        /// A handler added with += stays referenced through the subscription until it is removed
        /// with -=, and that reference also keeps the handler's target object alive.
        /// </summary>
        public virtual extern event _DMMI32Events_TimeChangeEventHandler TimeChange;
        /// <summary>
        /// A third SMaster event beside connect and disconnect, with its own delegate type.
        /// </summary>
        public virtual extern event _DMMI32Events_SMasterInfoEventHandler SMasterInfo;
        /// <summary>
        /// Named to match GetTrendHistory. Attach the handler before calling that method if every
        /// raise after the call must be seen.
        /// </summary>
        public virtual extern event _DMMI32Events_NewTrendHistoryEventHandler NewTrendHistory;
        /// <summary>
        /// Named to match GetTrendDataPoint. A handler here is not removed by StopTrendUpdates.
        /// </summary>
        public virtual extern event _DMMI32Events_NewTrendDataEventHandler NewTrendData;
        /// <summary>
        /// One of four alarm events. Attaching to it does not replace a call to RequestAlarmInfo.
        /// </summary>
        public virtual extern event _DMMI32Events_AddAlarmPointsEventHandler AddAlarmPoints;
        /// <summary>
        /// Handlers here may call GetAlarmData or GetAlarmAttribute, which take the int id form.
        /// </summary>
        public virtual extern event _DMMI32Events_AlarmDataEventHandler AlarmData;
        /// <summary>
        /// The event counterpart of GetDelAlmPoint, with its own delegate type.
        /// </summary>
        public virtual extern event _DMMI32Events_DelAlarmPointsEventHandler DelAlarmPoints;
        /// <summary>
        /// Unlike the other three alarm events, this one covers the list as a whole, judging by the
        /// delegate name alone.
        /// </summary>
        public virtual extern event _DMMI32Events_NewAlarmListEventHandler NewAlarmList;
        /// <summary>
        /// The incoming counterpart of SendScreenMessage (DispId 49). Its arguments come from
        /// _DMMI32Events_ScreenMessageEventHandler, not from that method's signature.
        /// </summary>
        public virtual extern event _DMMI32Events_ScreenMessageEventHandler ScreenMessage;
    }
}
