/*
 * Declares how .NET code talks to a COM control. _DMMI32 carries the outgoing calls, dispatched by
 * DispId, and _DMMI32Events lists the calls the control makes back. MMI32 joins both sides in one
 * type, so one object exposes the methods and the managed events together. Each event in
 * _DMMI32Events_Event has a delegate whose parameters mirror the source method, and
 * _DMMI32Events_EventProvider routes every subscribe and unsubscribe to its add_ and remove_
 * methods. The provider's connection point and sink list are shared state, guarded by a lock on
 * the provider and torn down together in Finalize.
 */
namespace MMI32Lib
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// The interface is dispatch-only, so each call goes through IDispatch by the DispId on the
    /// member, not by its place in the list. Renumbering a DispId breaks the call even if the name
    /// stays, while reordering members changes nothing. ComImport means the runtime, not managed
    /// code, supplies every body here.
    /// </summary>
    [ComImportAttribute()]
    [GuidAttribute("3545EAE6-AEB4-11D1-8826-0020AF715404")]
    [InterfaceTypeAttribute(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibTypeAttribute(4112)]
    public interface _DMMI32
    {
        
        /// <summary>
        /// A false result is handed back as a plain value and is not turned into an exception, so
        /// callers must test each bool returned by this interface.
        /// </summary>
        [DispIdAttribute(8)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool UpdateData();
        
        /// <summary>
        /// nIndex is a 16-bit short, like the nIndex of Value, GetType, ReplaceVar and
        /// SetListValue, so positions are limited to the short range, at most 32767.
        /// </summary>
        [DispIdAttribute(9)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool RemoveListVar(short nIndex);
        
        /// <summary>
        /// szVarName is marshaled as a BSTR, as is every name and message string passed in this
        /// interface.
        /// </summary>
        [DispIdAttribute(10)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool ReplaceVar(short nIndex, [MarshalAs(UnmanagedType.BStr)] string szVarName);
        
        [DispIdAttribute(11)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool CommitList();
        
        [DispIdAttribute(12)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool DeleteList();
        
        [DispIdAttribute(13)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool QueryScreenType(short nType, short nPersonality, short nDDN);
        
        /// <summary>
        /// UnmanagedType.Struct on an object return marshals it as a VARIANT. The caller gets a
        /// boxed managed value whose runtime type depends on what the control returns, so check or
        /// convert it before casting.
        /// </summary>
        [DispIdAttribute(14)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object Value(short nIndex);
        
        /// <summary>
        /// Because this takes a short, it overloads Object.GetType() rather than replacing it.
        /// Calling GetType() with no argument on an MMI32 still returns the managed Type, and the
        /// COM call needs the index argument.
        /// </summary>
        [DispIdAttribute(15)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        short GetType(short nIndex);
        
        [DispIdAttribute(16)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object GetValue([MarshalAs(UnmanagedType.BStr)] string szVarName);
        
        /// <summary>
        /// vVal is sent as a VARIANT, so any boxed value can be passed; the control, not this
        /// declaration, decides which types it accepts.
        /// </summary>
        [DispIdAttribute(17)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool SetValue([MarshalAs(UnmanagedType.BStr)] string szVarName, [MarshalAs(UnmanagedType.Struct)] object vVal);
        
        /// <summary>
        /// Takes the same short type that AddListVar, AddLocalListVar and AddGlobalListVar return,
        /// so their results can be passed in without a cast.
        /// </summary>
        [DispIdAttribute(18)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool SetListValue(short nIndex, [MarshalAs(UnmanagedType.Struct)] object vVal);
        
        [DispIdAttribute(19)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object GetLocalValue([MarshalAs(UnmanagedType.BStr)] string szVarName);
        
        [DispIdAttribute(20)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object GetGlobalValue([MarshalAs(UnmanagedType.BStr)] string szVarName);
        
        [DispIdAttribute(21)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool SetGlobalValue([MarshalAs(UnmanagedType.BStr)] string szVarName, [MarshalAs(UnmanagedType.Struct)] object vVal);
        
        [DispIdAttribute(22)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool RegisterScreen(short nType, short nPersonality, short nDDN);
        
        [DispIdAttribute(23)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool LogAction([MarshalAs(UnmanagedType.BStr)] string szMsg);
        
        /// <summary>
        /// Returns a short rather than a bool, unlike RegisterScreen and UnRegisterScreen; the
        /// values come from the control and no meaning for them is fixed here.
        /// </summary>
        [DispIdAttribute(24)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        short TerminateScreen(short nDDN, short nType);
        
        [DispIdAttribute(25)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        short TerminateAllScreens(short nDDN);
        
        [DispIdAttribute(26)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool UnRegisterScreen();
        
        /// <summary>
        /// The parameter order here is key code, target, source, while the KeyboardKeyPress event
        /// delivers source first and key code second. Relaying a key by position without swapping
        /// them sends the wrong values.
        /// </summary>
        [DispIdAttribute(27)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool SendKeyPress(short nKeyCode, short nSendTo, short nSource);
        
        [DispIdAttribute(28)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool SetLocalValue([MarshalAs(UnmanagedType.BStr)] string szVarName, [MarshalAs(UnmanagedType.Struct)] object vVal);
        
        /// <summary>
        /// The short result fits directly into the nIndex parameters of Value, GetType,
        /// SetListValue, ReplaceVar and RemoveListVar.
        /// </summary>
        [DispIdAttribute(29)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        short AddListVar([MarshalAs(UnmanagedType.BStr)] string szVarName);
        
        /// <summary>
        /// This is the same int type as the DatabaseID passed to the SMasterConnect handler, so the
        /// two can be compared without conversion.
        /// </summary>
        [DispIdAttribute(30)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int GetDatabaseID();
        
        /// <summary>
        /// The four ref shorts can be written by the control. C# requires them to be assigned
        /// before the call, so callers pass initialized locals.
        /// </summary>
        [DispIdAttribute(31)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool GetScreenPosition(short nDDN, short nType, ref short x, ref short y, ref short w, ref short h);
        
        [DispIdAttribute(32)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        short AddLocalListVar([MarshalAs(UnmanagedType.BStr)] string szVarName);
        
        [DispIdAttribute(33)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        short AddGlobalListVar([MarshalAs(UnmanagedType.BStr)] string szVarName);
        
        /// <summary>
        /// nTrendId is the same int type that StopTrendUpdates takes and that the NewTrendHistory
        /// and NewTrendData events report, so callers can keep one value for all of them.
        /// </summary>
        [DispIdAttribute(34)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool GetTrendHistory([MarshalAs(UnmanagedType.BStr)] string szVarName, int nTrendId);
        
        /// <summary>
        /// fVal is passed by reference and can be written back by the call; dTime is a double, the
        /// same type NewTrendData reports in its dTime.
        /// </summary>
        [DispIdAttribute(35)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool GetTrendDataPoint([MarshalAs(UnmanagedType.BStr)] string szVarName, double dTime, ref float fVal);
        
        [DispIdAttribute(36)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool StopTrendUpdates(int nTrendId);
        
        [DispIdAttribute(37)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool SendKbdCmd(int nCmd, int nParam1, int nParam2);
        
        /// <summary>
        /// Returns void, so unlike most calls here there is no result to check.
        /// </summary>
        [DispIdAttribute(38)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void ClickMouse();
        
        [DispIdAttribute(39)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool RequestAlarmInfo();
        
        [DispIdAttribute(40)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool StopAlarmInfo();
        
        /// <summary>
        /// Nothing in this declaration ties this call to UnLockAlarmData. Any pairing, and keeping
        /// it balanced on every path, is left to callers and the control.
        /// </summary>
        [DispIdAttribute(41)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void LockAlarmData();
        
        [DispIdAttribute(42)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void UnLockAlarmData();
        
        /// <summary>
        /// Returns an int id, while AckAlm takes a short, so passing the id to AckAlm needs an
        /// explicit cast. An id outside -32768..32767 changes value under an unchecked cast: for
        /// example, 40000 becomes -25536.
        /// </summary>
        [DispIdAttribute(43)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int AlarmIdFromIndex(int nIndex);
        
        [DispIdAttribute(44)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object GetAlarmAttribute(int nAlarmId, int nAttrNum);
        
        /// <summary>
        /// nNumAttributes and the three VARIANT arguments are passed by reference and may be
        /// replaced by the control. Callers pass assigned variables, and a ref object can come back
        /// holding a different boxed type than it went in with.
        /// </summary>
        [DispIdAttribute(45)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool GetAlarmData(int nAlarmId, ref int nNumAttributes, [MarshalAs(UnmanagedType.Struct)] ref object PV, [MarshalAs(UnmanagedType.Struct)] ref object AlmStus, [MarshalAs(UnmanagedType.Struct)] ref object AckStus);
        
        [DispIdAttribute(46)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int GetDelAlmPoint(int nIndex);
        
        /// <summary>
        /// The short parameter is narrower than the int ids AlarmIdFromIndex returns, so each id
        /// must be narrowed before it is passed here.
        /// </summary>
        [DispIdAttribute(47)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool AckAlm(short nAlarmId);
        
        [DispIdAttribute(48)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool SendAckList();
        
        /// <summary>
        /// Routing values (nDDN, nScreenType, nPersonality, nVertID) come first here but last in
        /// the ScreenMessage event, after the message key and payload. Mapping one list onto the
        /// other by position mixes them up.
        /// </summary>
        [DispIdAttribute(49)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool SendScreenMessage(int nDDN, int nScreenType, int nPersonality, int nVertID, int nMsgKey, int nParam1, int nParam2, double dParam1, [MarshalAs(UnmanagedType.BStr)] string szParam1, [MarshalAs(UnmanagedType.BStr)] string szParam2);
        
        [DispIdAttribute(50)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool QueryScreenName([MarshalAs(UnmanagedType.BStr)] string szAppName);
        
        [DispIdAttribute(51)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int GetVarIndexByName([MarshalAs(UnmanagedType.BStr)] string szVarName);
        
        /// <summary>
        /// These two return doubles straight from the control; no range is enforced here.
        /// </summary>
        [DispIdAttribute(52)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        double QueryLargeChange();
        
        [DispIdAttribute(53)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        double QuerySmallChange();
        
        /// <summary>
        /// -552 is the standard reserved dispatch id for a control's About box, so it sits outside
        /// the 8 to 53 range used by the other methods.
        /// </summary>
        [DispIdAttribute(-552)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void AboutBox();
    }

    /// <summary>
    /// ComVisible(false) keeps these handler types out of COM, so only managed subscribers use
    /// them. Each one's parameters match the _DMMI32Events method of the same name, so a call on a
    /// source method maps one to one onto a handler.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DMMI32Events_NewListDataEventHandler(double dModelTime);

    /// <summary>
    /// Source comes before key code, the reverse of SendKeyPress's argument order.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DMMI32Events_KeyboardKeyPressEventHandler(short nSource, short nKeyCode);

    [ComVisible(false)]
    public delegate void _DMMI32Events_TerminateEventHandler(short nReason);

    [ComVisible(false)]
    public delegate void _DMMI32Events_SMasterConnectEventHandler(int DatabaseID);

    /// <summary>
    /// Takes no arguments, so a handler learns of the disconnect but gets no detail with it.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DMMI32Events_SMasterDisConnectEventHandler();

    [ComVisible(false)]
    public delegate void _DMMI32Events_TimeChangeEventHandler(double dTime);

    [ComVisible(false)]
    public delegate void _DMMI32Events_SMasterInfoEventHandler(short nInfoType);

    /// <summary>
    /// fValArray arrives as a single float passed by reference, with nElements as a separate int
    /// count; the delegate itself carries no array length.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DMMI32Events_NewTrendHistoryEventHandler(int nTrendId, double dStartTime, double dEndTime, int nFrequency, int nElements, ref float fValArray);

    /// <summary>
    /// Both the value and the time come by reference, so a handler may write to them; whether the
    /// control reads them back is not decided here.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DMMI32Events_NewTrendDataEventHandler(int nTrendId, ref float fVal, ref double dTime);

    /// <summary>
    /// Unlike the other three alarm events that pass only a count, this one also passes an int
    /// nStartIndex alongside it.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DMMI32Events_AddAlarmPointsEventHandler(int nNumPoints, int nStartIndex);

    [ComVisible(false)]
    public delegate void _DMMI32Events_AlarmDataEventHandler(int nNumPoints);

    [ComVisible(false)]
    public delegate void _DMMI32Events_DelAlarmPointsEventHandler(int nNumPoints);

    [ComVisible(false)]
    public delegate void _DMMI32Events_NewAlarmListEventHandler(int nNumPoints);

    /// <summary>
    /// Message key and payload come first and routing values last, the reverse of
    /// SendScreenMessage; both strings are BSTRs.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DMMI32Events_ScreenMessageEventHandler(int nMsgKey, int nParam1, int nParam2, double dParam1, [MarshalAs(UnmanagedType.BStr)] string szParam1, [MarshalAs(UnmanagedType.BStr)] string szParam2, int nDDN, int nScreenType, int nPersonality, int nVertID);

    /// <summary>
    /// This is the source interface named by ComEventInterfaceAttribute on _DMMI32Events_Event, and
    /// the control calls its members. Its DispIds 1 to 14 belong to this interface alone and do not
    /// collide with the 8 to 53 of _DMMI32, because each interface is dispatched separately.
    /// </summary>
    [ComImportAttribute()]
    [GuidAttribute("3545EAE7-AEB4-11D1-8826-0020AF715404")]
    [InterfaceTypeAttribute(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibTypeAttribute(4096)]
    public interface _DMMI32Events
    {
        
        /// <summary>
        /// Every source method returns void. A handler's outcome can reach the control only through
        /// ref parameters such as those of NewTrendHistory and NewTrendData.
        /// </summary>
        [DispIdAttribute(1)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void NewListData(double dModelTime);
        
        [DispIdAttribute(2)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void KeyboardKeyPress(short nSource, short nKeyCode);
        
        [DispIdAttribute(3)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Terminate(short nReason);
        
        [DispIdAttribute(4)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void SMasterConnect(int DatabaseID);
        
        [DispIdAttribute(5)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void SMasterDisConnect();
        
        [DispIdAttribute(6)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void TimeChange(double dTime);
        
        [DispIdAttribute(7)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void SMasterInfo(short nInfoType);
        
        [DispIdAttribute(8)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void NewTrendHistory(int nTrendId, double dStartTime, double dEndTime, int nFrequency, int nElements, ref float fValArray);
        
        [DispIdAttribute(9)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void NewTrendData(int nTrendId, ref float fVal, ref double dTime);
        
        [DispIdAttribute(10)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void AddAlarmPoints(int nNumPoints, int nStartIndex);
        
        [DispIdAttribute(11)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void AlarmData(int nNumPoints);
        
        [DispIdAttribute(12)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void DelAlarmPoints(int nNumPoints);
        
        [DispIdAttribute(13)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void NewAlarmList(int nNumPoints);
        
        /// <summary>
        /// Ten arguments arrive in one call, and the delegate of the same name keeps this exact
        /// order.
        /// </summary>
        [DispIdAttribute(14)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void ScreenMessage(int nMsgKey, int nParam1, int nParam2, double dParam1, [MarshalAs(UnmanagedType.BStr)] string szParam1, [MarshalAs(UnmanagedType.BStr)] string szParam2, int nDDN, int nScreenType, int nPersonality, int nVertID);
    }

    /// <summary>
    /// The control's coclass interface: its methods and its events in one type, so "new MMI32()"
    /// creates an MMI32Class.
    /// </summary>
    [ComImportAttribute()]
    [GuidAttribute("3545EAE6-AEB4-11D1-8826-0020AF715404")]
    [CoClassAttribute(typeof(MMI32Class))]
    public interface MMI32 : _DMMI32, _DMMI32Events_Event
    {
    }

    /// <summary>
    /// The managed events of _DMMI32Events; _DMMI32Events_EventProvider advises a sink for each handler.
    /// </summary>
    [ComEventInterfaceAttribute(typeof(_DMMI32Events), typeof(_DMMI32Events_EventProvider))]
    [ComVisible(false)]
    public interface _DMMI32Events_Event
    {
        /// <summary>
        /// Fourteen events, one per _DMMI32Events method, listed in the same order as their DispIds
        /// 1 to 14.
        /// </summary>
        event _DMMI32Events_NewListDataEventHandler NewListData;
        event _DMMI32Events_KeyboardKeyPressEventHandler KeyboardKeyPress;
        event _DMMI32Events_TerminateEventHandler Terminate;
        event _DMMI32Events_SMasterConnectEventHandler SMasterConnect;
        event _DMMI32Events_SMasterDisConnectEventHandler SMasterDisConnect;
        event _DMMI32Events_TimeChangeEventHandler TimeChange;
        event _DMMI32Events_SMasterInfoEventHandler SMasterInfo;
        event _DMMI32Events_NewTrendHistoryEventHandler NewTrendHistory;
        event _DMMI32Events_NewTrendDataEventHandler NewTrendData;
        event _DMMI32Events_AddAlarmPointsEventHandler AddAlarmPoints;
        event _DMMI32Events_AlarmDataEventHandler AlarmData;
        event _DMMI32Events_DelAlarmPointsEventHandler DelAlarmPoints;
        event _DMMI32Events_NewAlarmListEventHandler NewAlarmList;
        event _DMMI32Events_ScreenMessageEventHandler ScreenMessage;
    }

    internal sealed partial class _DMMI32Events_EventProvider
    {
        /// <summary>
        /// These are explicit implementations, so the events are reachable only through a
        /// _DMMI32Events_Event reference such as an MMI32. Each add or remove passes the handler
        /// straight to the add_ or remove_ method of the same name.
        /// </summary>
        event _DMMI32Events_NewListDataEventHandler _DMMI32Events_Event.NewListData { add { add_NewListData(value); } remove { remove_NewListData(value); } }
        event _DMMI32Events_KeyboardKeyPressEventHandler _DMMI32Events_Event.KeyboardKeyPress { add { add_KeyboardKeyPress(value); } remove { remove_KeyboardKeyPress(value); } }
        event _DMMI32Events_TerminateEventHandler _DMMI32Events_Event.Terminate { add { add_Terminate(value); } remove { remove_Terminate(value); } }
        event _DMMI32Events_SMasterConnectEventHandler _DMMI32Events_Event.SMasterConnect { add { add_SMasterConnect(value); } remove { remove_SMasterConnect(value); } }
        event _DMMI32Events_SMasterDisConnectEventHandler _DMMI32Events_Event.SMasterDisConnect { add { add_SMasterDisConnect(value); } remove { remove_SMasterDisConnect(value); } }
        event _DMMI32Events_TimeChangeEventHandler _DMMI32Events_Event.TimeChange { add { add_TimeChange(value); } remove { remove_TimeChange(value); } }
        event _DMMI32Events_SMasterInfoEventHandler _DMMI32Events_Event.SMasterInfo { add { add_SMasterInfo(value); } remove { remove_SMasterInfo(value); } }
        event _DMMI32Events_NewTrendHistoryEventHandler _DMMI32Events_Event.NewTrendHistory { add { add_NewTrendHistory(value); } remove { remove_NewTrendHistory(value); } }
        event _DMMI32Events_NewTrendDataEventHandler _DMMI32Events_Event.NewTrendData { add { add_NewTrendData(value); } remove { remove_NewTrendData(value); } }
        event _DMMI32Events_AddAlarmPointsEventHandler _DMMI32Events_Event.AddAlarmPoints { add { add_AddAlarmPoints(value); } remove { remove_AddAlarmPoints(value); } }
        event _DMMI32Events_AlarmDataEventHandler _DMMI32Events_Event.AlarmData { add { add_AlarmData(value); } remove { remove_AlarmData(value); } }
        event _DMMI32Events_DelAlarmPointsEventHandler _DMMI32Events_Event.DelAlarmPoints { add { add_DelAlarmPoints(value); } remove { remove_DelAlarmPoints(value); } }
        event _DMMI32Events_NewAlarmListEventHandler _DMMI32Events_Event.NewAlarmList { add { add_NewAlarmList(value); } remove { remove_NewAlarmList(value); } }
        /// <summary>
        /// ScreenMessage closes the list. A new source event needs a delegate, an event on
        /// _DMMI32Events_Event and a forwarding line here, or this class stops compiling.
        /// </summary>
        event _DMMI32Events_ScreenMessageEventHandler _DMMI32Events_Event.ScreenMessage { add { add_ScreenMessage(value); } remove { remove_ScreenMessage(value); } }

        /// <summary>
        /// Unadvises every sink and releases the connection point, under the same lock as the
        /// remove methods; the next add looks the connection point up again.
        /// </summary>
        public void Finalize()
        {
            // Locks on the provider object itself, so any other code that locks the same instance
            // waits here too.
            System.Threading.Monitor.Enter(this);
            try
            {
                // A null connection point means there is nothing to release, so a second call does
                // nothing.
                if (this.m_ConnectionPoint != null)
                {
                    // Each helper's m_dwCookie identifies its own advise, so the sinks are
                    // unadvised one by one.
                    foreach (_DMMI32Events_SinkHelper aSink in this.m_aEventSinkHelpers)
                    {
                        // If Unadvise throws, the loop stops and the finally still releases the
                        // lock. The connection point and list stay set, so a later call retries
                        // from the first sink.
                        this.m_ConnectionPoint.Unadvise(aSink.m_dwCookie);
                    }
                    // Decrements the reference count of the runtime callable wrapper before the
                    // field is cleared.
                    System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                    // Both fields are cleared together, so the null check above stays a reliable
                    // test for there being nothing to tear down.
                    this.m_ConnectionPoint = null;
                    this.m_aEventSinkHelpers = null;
                }
            }
            finally
            {
                // This sits in a finally so the lock is released even when Unadvise or
                // ReleaseComObject throws.
                System.Threading.Monitor.Exit(this);
            }
        }
    }
}
