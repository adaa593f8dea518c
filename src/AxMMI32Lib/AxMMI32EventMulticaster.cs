/*
 * Receives callbacks from the MMI32 COM event source and forwards each one to the owning AxMMI32
 * control. Every callback packs its arguments into a matching event-args object and passes it to
 * the parent's Raise method, with the parent as the sender. The parent reference set in the
 * constructor is the only state, and every callback relies on it. In the two callbacks with ref
 * parameters, handlers may change values on the event object, and those values are copied back to
 * the caller after the raise returns.
 */
namespace AxMMI32Lib
{
	using System;

	/// <summary>
	/// ClassInterfaceType.None stops COM interop from generating a class interface, so COM clients
	/// see only the implemented _DMMI32Events interface.
	/// </summary>
	[System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
	public class AxMMI32EventMulticaster : MMI32Lib._DMMI32Events
	{
		
		/// <summary>
		/// Owner that receives every forwarded event; each callback dereferences it, so it must be
		/// set to a non-null control before any callback arrives.
		/// </summary>
		private AxMMI32 parent;
		
		public AxMMI32EventMulticaster(AxMMI32 parent)
		{
			this.parent = parent;
		}
		
		public virtual void NewListData(double dModelTime)
		{
			_DMMI32Events_NewListDataEvent e = new _DMMI32Events_NewListDataEvent(dModelTime);
			parent.RaiseOnNewListData(parent, e);
		}
		
		public virtual void KeyboardKeyPress(short nSource, short nKeyCode)
		{
			_DMMI32Events_KeyboardKeyPressEvent e = new _DMMI32Events_KeyboardKeyPressEvent(nSource, nKeyCode);
			parent.RaiseOnKeyboardKeyPress(parent, e);
		}
		
		public virtual void Terminate(short nReason)
		{
			_DMMI32Events_TerminateEvent e = new _DMMI32Events_TerminateEvent(nReason);
			parent.RaiseOnTerminate(parent, e);
		}
		
		public virtual void SMasterConnect(int databaseID)
		{
			_DMMI32Events_SMasterConnectEvent e = new _DMMI32Events_SMasterConnectEvent(databaseID);
			parent.RaiseOnSMasterConnect(parent, e);
		}
		
		/// <summary>
		/// This event carries no data, so a plain EventArgs is raised.
		/// </summary>
		public virtual void SMasterDisConnect()
		{
			System.EventArgs e = new System.EventArgs();
			parent.RaiseOnSMasterDisConnect(parent, e);
		}
		
		public virtual void TimeChange(double dTime)
		{
			_DMMI32Events_TimeChangeEvent e = new _DMMI32Events_TimeChangeEvent(dTime);
			parent.RaiseOnTimeChange(parent, e);
		}
		
		public virtual void SMasterInfo(short nInfoType)
		{
			_DMMI32Events_SMasterInfoEvent e = new _DMMI32Events_SMasterInfoEvent(nInfoType);
			parent.RaiseOnSMasterInfo(parent, e);
		}
		
		public virtual void NewTrendHistory(int nTrendId, double dStartTime, double dEndTime, int nFrequency, int nElements, ref float fValArray)
		{
			_DMMI32Events_NewTrendHistoryEvent e = new _DMMI32Events_NewTrendHistoryEvent(nTrendId, dStartTime, dEndTime, nFrequency, nElements, fValArray);
			parent.RaiseOnNewTrendHistory(parent, e);
			// Copied back only after the handlers have run, so a handler's change to e.fValArray
			// reaches the COM caller; reading it before the raise would return the original value.
			fValArray  = e.fValArray;
		}
		
		public virtual void NewTrendData(int nTrendId, ref float fVal, ref double dTime)
		{
			_DMMI32Events_NewTrendDataEvent e = new _DMMI32Events_NewTrendDataEvent(nTrendId, fVal, dTime);
			parent.RaiseOnNewTrendData(parent, e);
			// Both ref values are written back after the raise, so edits that handlers make on e
			// are returned to the event source.
			fVal  = e.fVal;
			dTime  = e.dTime;
		}
		
		public virtual void AddAlarmPoints(int nNumPoints, int nStartIndex)
		{
			_DMMI32Events_AddAlarmPointsEvent e = new _DMMI32Events_AddAlarmPointsEvent(nNumPoints, nStartIndex);
			parent.RaiseOnAddAlarmPoints(parent, e);
		}
		
		public virtual void AlarmData(int nNumPoints)
		{
			_DMMI32Events_AlarmDataEvent e = new _DMMI32Events_AlarmDataEvent(nNumPoints);
			parent.RaiseOnAlarmData(parent, e);
		}
		
		public virtual void DelAlarmPoints(int nNumPoints)
		{
			_DMMI32Events_DelAlarmPointsEvent e = new _DMMI32Events_DelAlarmPointsEvent(nNumPoints);
			parent.RaiseOnDelAlarmPoints(parent, e);
		}
		
		public virtual void NewAlarmList(int nNumPoints)
		{
			_DMMI32Events_NewAlarmListEvent e = new _DMMI32Events_NewAlarmListEvent(nNumPoints);
			parent.RaiseOnNewAlarmList(parent, e);
		}
		
		/// <summary>
		/// All ten arguments are passed through unchanged and in the same order to the event
		/// object.
		/// </summary>
		public virtual void ScreenMessage(int nMsgKey, int nParam1, int nParam2, double dParam1, string szParam1, string szParam2, int nDDN, int nScreenType, int nPersonality, int nVertID)
		{
			_DMMI32Events_ScreenMessageEvent e = new _DMMI32Events_ScreenMessageEvent(nMsgKey, nParam1, nParam2, dParam1, szParam1, szParam2, nDDN, nScreenType, nPersonality, nVertID);
			parent.RaiseOnScreenMessage(parent, e);
		}
	}
}
