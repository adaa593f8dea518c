namespace MMI32Lib
{
	using System.Runtime.InteropServices;
    /// <summary>
    /// The Helper class for the Sink object: no one outside the RCW will see this type.
    /// </summary>
	[ClassInterface(ClassInterfaceType.None)]
	[TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
	public sealed class _DMMI32Events_SinkHelper : _DMMI32Events
	{
        /// <summary>Internal cookie for the connection point</summary>
        public int     m_dwCookie;
        /// <summary>Internal event handler</summary>
        public _DMMI32Events_NewListDataEventHandler     m_NewListDataDelegate;
        /// <summary>Internal event handler</summary>
        public _DMMI32Events_KeyboardKeyPressEventHandler m_KeyboardKeyPressDelegate;
        /// <summary>Internal event handler</summary>
        public _DMMI32Events_TerminateEventHandler       m_TerminateDelegate;
        /// <summary>Internal event handler</summary>
        public _DMMI32Events_SMasterConnectEventHandler  m_SMasterConnectDelegate;
        /// <summary>Internal event handler</summary>
        public _DMMI32Events_SMasterDisConnectEventHandler m_SMasterDisConnectDelegate;
        /// <summary>Internal event handler</summary>
        public _DMMI32Events_TimeChangeEventHandler      m_TimeChangeDelegate;
        /// <summary>Internal event handler</summary>
        public _DMMI32Events_SMasterInfoEventHandler     m_SMasterInfoDelegate;
        /// <summary>Internal event handler</summary>
        public _DMMI32Events_NewTrendHistoryEventHandler m_NewTrendHistoryDelegate;
        /// <summary>Internal event handler</summary>
        public _DMMI32Events_NewTrendDataEventHandler    m_NewTrendDataDelegate;
        /// <summary>Internal event handler</summary>
        public _DMMI32Events_AddAlarmPointsEventHandler  m_AddAlarmPointsDelegate;
        /// <summary>Internal event handler</summary>
        public _DMMI32Events_AlarmDataEventHandler       m_AlarmDataDelegate;
        /// <summary>Internal event handler</summary>
        public _DMMI32Events_DelAlarmPointsEventHandler  m_DelAlarmPointsDelegate;
        /// <summary>Internal event handler</summary>
        public _DMMI32Events_NewAlarmListEventHandler    m_NewAlarmListDelegate;
        /// <summary>Internal event handler</summary>
        public _DMMI32Events_ScreenMessageEventHandler   m_ScreenMessageDelegate;

        /// <summary>
        /// The constructor is internal, so only code in this assembly can create a sink; each
        /// instance starts with no handlers and a zero cookie.
        /// </summary>
        internal _DMMI32Events_SinkHelper()
        {
            // The cookie stays zero until something outside this class stores the value given when
            // the connection point is advised; that same value is needed to unadvise.
            m_dwCookie = 0;
            m_NewListDataDelegate = null;
            m_KeyboardKeyPressDelegate = null;
            m_TerminateDelegate = null;
            m_SMasterConnectDelegate = null;
            m_SMasterDisConnectDelegate = null;
            m_TimeChangeDelegate = null;
            m_SMasterInfoDelegate = null;
            m_NewTrendHistoryDelegate = null;
            m_NewTrendDataDelegate = null;
            m_AddAlarmPointsDelegate = null;
            m_AlarmDataDelegate = null;
            m_DelAlarmPointsDelegate = null;
            m_NewAlarmListDelegate = null;
            m_ScreenMessageDelegate = null;
        }
 
        /// <summary>Invoking the event</summary>
		public void NewListData (double dModelTime)
		{
			// The null check makes an event with no handler a silent no-op, so the source can
			// raise every event on the interface whether or not managed code subscribed to it.
			if (m_NewListDataDelegate != null)
				m_NewListDataDelegate(dModelTime);
		}

        /// <summary>Invoking the event</summary>
		public void KeyboardKeyPress (short nSource, short nKeyCode)
		{
			// Each delegate field holds at most one handler, possibly a combined multicast one,
			// and is called on the thread the source uses to raise the event.
			if (m_KeyboardKeyPressDelegate != null)
				m_KeyboardKeyPressDelegate(nSource, nKeyCode);
		}

        /// <summary>Invoking the event</summary>
		public void Terminate (short nReason)
		{
			if (m_TerminateDelegate != null)
				m_TerminateDelegate(nReason);
		}

        /// <summary>Invoking the event</summary>
		public void SMasterConnect (int DatabaseID)
		{
			if (m_SMasterConnectDelegate != null)
				m_SMasterConnectDelegate(DatabaseID);
		}

        /// <summary>Invoking the event</summary>
		public void SMasterDisConnect ()
		{
			// This event has no arguments; only whether a handler is set decides if anything runs.
			if (m_SMasterDisConnectDelegate != null)
				m_SMasterDisConnectDelegate();
		}

        /// <summary>Invoking the event</summary>
		public void TimeChange (double dTime)
		{
			if (m_TimeChangeDelegate != null)
				m_TimeChangeDelegate(dTime);
		}

        /// <summary>Invoking the event</summary>
		public void SMasterInfo (short nInfoType)
		{
			if (m_SMasterInfoDelegate != null)
				m_SMasterInfoDelegate(nInfoType);
		}

        /// <summary>Invoking the event</summary>
		public void NewTrendHistory (int nTrendId, double dStartTime, double dEndTime, int nFrequency, int nElements, ref float fValArray)
		{
			// The ref parameter is passed straight through, so a value the handler writes to fValArray
			// reaches the caller of this method; handlers must leave it meaningful.
			if (m_NewTrendHistoryDelegate != null)
				m_NewTrendHistoryDelegate(nTrendId, dStartTime, dEndTime, nFrequency, nElements, ref fValArray);
		}

        /// <summary>Invoking the event</summary>
		public void NewTrendData (int nTrendId, ref float fVal, ref double dTime)
		{
			// Both ref parameters are forwarded unchanged, so whatever the handler writes to fVal and
			// dTime is what the caller sees after the call returns.
			if (m_NewTrendDataDelegate != null)
				m_NewTrendDataDelegate(nTrendId, ref fVal, ref dTime);
		}

        /// <summary>Invoking the event</summary>
		public void AddAlarmPoints (int nNumPoints, int nStartIndex)
		{
			if (m_AddAlarmPointsDelegate != null)
				m_AddAlarmPointsDelegate(nNumPoints, nStartIndex);
		}

        /// <summary>Invoking the event</summary>
		public void AlarmData (int nNumPoints)
		{
			if (m_AlarmDataDelegate != null)
				m_AlarmDataDelegate(nNumPoints);
		}

        /// <summary>Invoking the event</summary>
		public void DelAlarmPoints (int nNumPoints)
		{
			if (m_DelAlarmPointsDelegate != null)
				m_DelAlarmPointsDelegate(nNumPoints);
		}

        /// <summary>Invoking the event</summary>
		public void NewAlarmList (int nNumPoints)
		{
			if (m_NewAlarmListDelegate != null)
				m_NewAlarmListDelegate(nNumPoints);
		}

        /// <summary>Invoking the event</summary>
		public void ScreenMessage (int nMsgKey, int nParam1, int nParam2, double dParam1, string szParam1, string szParam2, int nDDN, int nScreenType, int nPersonality, int nVertID)
		{
			// The two strings and eight numbers go to the handler in the order received, so a
			// handler must match this exact parameter list.
			if (m_ScreenMessageDelegate != null)
				m_ScreenMessageDelegate(nMsgKey, nParam1, nParam2, dParam1, szParam1, szParam2, nDDN, nScreenType, nPersonality, nVertID);
		}
	}
}
