/*
 * Defines one plain argument class per event, each holding public fields that its constructor
 * copies straight from its parameters. There is no base class and no checking or conversion. Each
 * class is the second parameter of its matching handler delegate in the other files, so code
 * raising an event builds one of these objects and hands it to the handler. Because the fields are
 * public and writable, a handler that changes a field changes it for any later handler that is
 * given the same instance.
 */
namespace AxMMI32Lib
{
	/// <summary>
	/// Summary description for _DMMI32Events_NewListDataEvent.
	/// </summary>
	public class _DMMI32Events_NewListDataEvent
    {
        public double dModelTime;
        public _DMMI32Events_NewListDataEvent(double dModelTime)
        {
            // The this. prefix is required because the parameter has the same name as the field; a
            // bare dModelTime = dModelTime would assign the parameter to itself and leave the
            // field at 0.0.
            this.dModelTime = dModelTime;
        }
    }

    /// <summary>
    /// Summary description for _DMMI32Events_KeyboardKeyPressEvent.
    /// </summary>
    public class _DMMI32Events_KeyboardKeyPressEvent
    {
        public short nSource;
        public short nKeyCode;
        /// <summary>
        /// Both arguments are short, so swapping source and key code still compiles; callers must
        /// pass them in this order.
        /// </summary>
        public _DMMI32Events_KeyboardKeyPressEvent(short nSource, short nKeyCode)
        {
            this.nSource = nSource;
            this.nKeyCode = nKeyCode;
        }
    }

    /// <summary>
    /// Summary description for _DMMI32Events_TerminateEvent.
    /// </summary>
    public class _DMMI32Events_TerminateEvent
    {
        /// <summary>
        /// The value is stored as given; no range of reasons is enforced.
        /// </summary>
        public short nReason;
        public _DMMI32Events_TerminateEvent(short nReason)
        {
            this.nReason = nReason;
        }
    }

    /// <summary>
    /// Summary description for _DMMI32Events_SMasterConnectEvent.
    /// </summary>
    public class _DMMI32Events_SMasterConnectEvent
    {
        public int databaseID;
        /// <summary>
        /// Stores the identifier unchanged; zero or negative values are accepted.
        /// </summary>
        public _DMMI32Events_SMasterConnectEvent(int databaseID)
        {
            this.databaseID = databaseID;
        }
    }

    /// <summary>
    /// Summary description for _DMMI32Events_TimeChangeEvent.
    /// </summary>
    public class _DMMI32Events_TimeChangeEvent
    {
        public double dTime;
        public _DMMI32Events_TimeChangeEvent(double dTime)
        {
            this.dTime = dTime;
        }
    }

    /// <summary>
    /// Summary description for _DMMI32Events_SMasterInfoEvent.
    /// </summary>
    public class _DMMI32Events_SMasterInfoEvent
    {
        public short nInfoType;
        public _DMMI32Events_SMasterInfoEvent(short nInfoType)
        {
            this.nInfoType = nInfoType;
        }
    }

    /// <summary>
    /// Summary description for _DMMI32Events_NewTrendHistoryEvent.
    /// </summary>
    public class _DMMI32Events_NewTrendHistoryEvent
    {
        public int nTrendId;
        public double dStartTime;
        public double dEndTime;
        public int nFrequency;
        public int nElements;
        public float fValArray;
        /// <summary>
        /// Arguments are positional and several share a type: dStartTime and dEndTime are both
        /// double, and nTrendId, nFrequency and nElements are all int, so a mixed-up call compiles.
        /// Nothing checks that the end time follows the start or that the element count is
        /// positive.
        /// </summary>
        public _DMMI32Events_NewTrendHistoryEvent(int nTrendId, double dStartTime, double dEndTime, int nFrequency, int nElements, float fValArray)
        {
            this.nTrendId = nTrendId;
            this.dStartTime = dStartTime;
            this.dEndTime = dEndTime;
            this.nFrequency = nFrequency;
            this.nElements = nElements;
            this.fValArray = fValArray;
        }
    }

    /// <summary>
    /// Summary description for _DMMI32Events_NewTrendDataEvent.
    /// </summary>
    public class _DMMI32Events_NewTrendDataEvent
    {
        public int nTrendId;
        public float fVal;
        public double dTime;
        /// <summary>
        /// The order is trend id, then value, then time, matching the field order; 0.5f and 12.0
        /// map to fVal and dTime.
        /// </summary>
        public _DMMI32Events_NewTrendDataEvent(int nTrendId, float fVal, double dTime)
        {
            this.nTrendId = nTrendId;
            this.fVal = fVal;
            this.dTime = dTime;
        }
    }

    /// <summary>
    /// Summary description for _DMMI32Events_AddAlarmPointsEvent.
    /// </summary>
    public class _DMMI32Events_AddAlarmPointsEvent
    {
        public int nNumPoints;
        public int nStartIndex;
        /// <summary>
        /// The point count comes before the start index, and both are int, so reversing them is not
        /// caught by the compiler.
        /// </summary>
        public _DMMI32Events_AddAlarmPointsEvent(int nNumPoints, int nStartIndex)
        {
            this.nNumPoints = nNumPoints;
            this.nStartIndex = nStartIndex;
        }
    }

    /// <summary>
    /// Summary description for _DMMI32Events_AlarmDataEvent.
    /// </summary>
    public class _DMMI32Events_AlarmDataEvent
    {
        public int nNumPoints;
        /// <summary>
        /// AlarmData, DelAlarmPoints and NewAlarmList share this one-count shape but stay separate
        /// types, so each handler delegate accepts only its own event.
        /// </summary>
        public _DMMI32Events_AlarmDataEvent(int nNumPoints)
        {
            this.nNumPoints = nNumPoints;
        }
    }

    /// <summary>
    /// Summary description for _DMMI32Events_DelAlarmPointsEvent.
    /// </summary>
    public class _DMMI32Events_DelAlarmPointsEvent
    {
        public int nNumPoints;
        public _DMMI32Events_DelAlarmPointsEvent(int nNumPoints)
        {
            this.nNumPoints = nNumPoints;
        }
    }

    /// <summary>
    /// Summary description for _DMMI32Events_NewAlarmListEvent.
    /// </summary>
    public class _DMMI32Events_NewAlarmListEvent
    {
        public int nNumPoints;
        public _DMMI32Events_NewAlarmListEvent(int nNumPoints)
        {
            this.nNumPoints = nNumPoints;
        }
    }

    /// <summary>
    /// Summary description for _DMMI32Events_ScreenMessageEvent.
    /// </summary>
    public class _DMMI32Events_ScreenMessageEvent
    {
        public int nMsgKey;
        public int nParam1;
        public int nParam2;
        public double dParam1;
        public string szParam1;
        public string szParam2;
        public int nDDN;
        public int nScreenType;
        public int nPersonality;
        public int nVertID;
        /// <summary>
        /// The ten arguments are stored in order; the two strings keep whatever reference is
        /// passed, null included, and the many adjacent int parameters make argument order the
        /// caller's responsibility.
        /// </summary>
        public _DMMI32Events_ScreenMessageEvent(int nMsgKey, int nParam1, int nParam2, double dParam1, string szParam1, string szParam2, int nDDN, int nScreenType, int nPersonality, int nVertID)
        {
            this.nMsgKey = nMsgKey;
            this.nParam1 = nParam1;
            this.nParam2 = nParam2;
            this.dParam1 = dParam1;
            this.szParam1 = szParam1;
            this.szParam2 = szParam2;
            this.nDDN = nDDN;
            this.nScreenType = nScreenType;
            this.nPersonality = nPersonality;
            this.nVertID = nVertID;
        }
    }

}
