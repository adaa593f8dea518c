/*
 * Hosts the MMI32 ActiveX control in WinForms and carries calls and events between it and managed
 * code. AxHost creates the control, then calls AttachInterfaces to obtain the ocx interface and
 * CreateSink to connect events. AttachControl instead adopts an object created elsewhere. Each
 * wrapped method throws InvalidActiveXStateException until ocx is set, then forwards its arguments
 * unchanged. Incoming events reach an AxMMI32EventMulticaster built with this wrapper, which calls
 * the internal RaiseOn methods to fire the public events; DetachSink undoes whichever connection
 * was made.
 */
namespace AxMMI32Lib
{
	using System;
	using System.Runtime.InteropServices;
	using System.Runtime.InteropServices.ComTypes;

	/// <summary>
	/// The WinForms wrapper of the MMI32 control: its methods, and its events raised through
	/// AxMMI32EventMulticaster.
	/// </summary>
	[System.Windows.Forms.AxHost.ClsidAttribute("{3545eae8-aeb4-11d1-8826-0020af715404}")]
	[System.ComponentModel.DesignTimeVisibleAttribute(true)]
	public class AxMMI32 : System.Windows.Forms.AxHost
	{
		
		/// <summary>
		/// Interface to the live control; it stays null until AttachInterfaces or AttachControl
		/// assigns it, and each wrapped method checks it first.
		/// </summary>
		private MMI32Lib._DMMI32 ocx;
		
		/// <summary>
		/// Event sink handed to the control; both CreateSink and the managed branch of
		/// AttachControl create it, with this wrapper as its target.
		/// </summary>
		private AxMMI32EventMulticaster eventMulticaster;
		
		/// <summary>
		/// Set only by CreateSink; DetachSink disconnects it when it is not null.
		/// </summary>
		private System.Windows.Forms.AxHost.ConnectionPointCookie cookie;
		
		/// <summary>
		/// Set only by the managed branch of AttachControl, together with adviseCookie; DetachSink
		/// uses the pair to unadvise and then clears this field.
		/// </summary>
		private IConnectionPoint connectionPoint;
		
		private int adviseCookie;
		
		/// <summary>
		/// The string is the same CLSID as the ClsidAttribute above; AxHost uses it to create the
		/// control.
		/// </summary>
		public AxMMI32() : 
				base("3545eae8-aeb4-11d1-8826-0020af715404")
		{
		}
		
		public event _DMMI32Events_NewListDataEventHandler NewListData;
		
		public event _DMMI32Events_KeyboardKeyPressEventHandler KeyboardKeyPress;
		
		public event _DMMI32Events_TerminateEventHandler Terminate;
		
		public event _DMMI32Events_SMasterConnectEventHandler SMasterConnect;
		
		/// <summary>
		/// Unlike the other events, this one uses a plain EventHandler, so its handlers receive
		/// EventArgs that carry no data from the control.
		/// </summary>
		public event System.EventHandler SMasterDisConnect;
		
		public event _DMMI32Events_TimeChangeEventHandler TimeChange;
		
		public event _DMMI32Events_SMasterInfoEventHandler SMasterInfo;
		
		public event _DMMI32Events_NewTrendHistoryEventHandler NewTrendHistory;
		
		public event _DMMI32Events_NewTrendDataEventHandler NewTrendData;
		
		public event _DMMI32Events_AddAlarmPointsEventHandler AddAlarmPoints;
		
		public event _DMMI32Events_AlarmDataEventHandler AlarmData;
		
		public event _DMMI32Events_DelAlarmPointsEventHandler DelAlarmPoints;
		
		public event _DMMI32Events_NewAlarmListEventHandler NewAlarmList;
		
		public event _DMMI32Events_ScreenMessageEventHandler ScreenMessage;
		
		/// <summary>
		/// Uses a control object created elsewhere (where AxHost creates none). A managed object's
		/// events are taken through its IConnectionPointContainer; a COM object's through CreateSink.
		/// </summary>
		public virtual void AttachControl(object control)
		{
			// The cast comes before any branch, so an object that does not implement _DMMI32
			// throws InvalidCastException and nothing is connected.
			this.ocx = ((MMI32Lib._DMMI32)(control));
			// A COM object goes through CreateSink and AxHost's connection point cookie; the
			// managed path below performs the same find-and-advise steps by hand.
			if (Marshal.IsComObject(control))
			{
				this.CreateSink();
				return;
			}
			this.eventMulticaster = new AxMMI32EventMulticaster(this);
			// The IID of the event interface selects which connection point the container returns.
			Guid iid = typeof(MMI32Lib._DMMI32Events).GUID;
			((IConnectionPointContainer)(control)).FindConnectionPoint(ref iid, out this.connectionPoint);
			// adviseCookie must be kept because DetachSink passes it back to Unadvise.
			this.connectionPoint.Advise(this.eventMulticaster, out this.adviseCookie);
		}
		
		/// <summary>
		/// Every wrapped method below follows the same pattern: check ocx, then forward the call
		/// and return the control's result as is.
		/// </summary>
		public virtual bool CommitList()
		{
			if ((this.ocx == null))
			{
				// The exception carries the method name and the MethodInvoke kind, so its message
				// names the call that was made before the control was ready.
				throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CommitList", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.CommitList();
		}
		
		public virtual bool DeleteList()
		{
			if ((this.ocx == null))
			{
				throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DeleteList", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.DeleteList();
		}
		
		public virtual object Value(short nIndex)
		{
			if ((this.ocx == null))
			{
				throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Value", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.Value(nIndex);
		}
		
		public virtual bool SetValue(string szVarName, object vVal)
		{
			if ((this.ocx == null))
			{
				throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetValue", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.SetValue(szVarName, vVal);
		}
		
		public virtual bool RegisterScreen(short nType, short nPersonality, short nDDN)
		{
			if ((this.ocx == null))
			{
				throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RegisterScreen", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.RegisterScreen(nType, nPersonality, nDDN);
		}
		
		public virtual bool UnRegisterScreen()
		{
			if ((this.ocx == null))
			{
				throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("UnRegisterScreen", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.UnRegisterScreen();
		}
		
		public virtual short AddListVar(string szVarName)
		{
			if ((this.ocx == null))
			{
				throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AddListVar", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.AddListVar(szVarName);
		}
		
		public virtual int GetVarIndexByName(string szVarName)
		{
			if ((this.ocx == null))
			{
				throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetVarIndexByName", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.GetVarIndexByName(szVarName);
		}
		
		protected override void CreateSink()
		{
			try
			{
				this.eventMulticaster = new AxMMI32EventMulticaster(this);
				// ConnectionPointCookie connects the sink for the _DMMI32Events interface; if this
				// throws, the exception is discarded and cookie stays null, so no events arrive
				// through this path.
				this.cookie = new System.Windows.Forms.AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(MMI32Lib._DMMI32Events));
			}
			catch (System.Exception )
			{
			}
		}
		
		protected override void DetachSink()
		{
			try
			{
				// This is set only after the managed branch of AttachControl; clearing it keeps a
				// later DetachSink from unadvising the same cookie again.
				if ((this.connectionPoint != null))
				{
					this.connectionPoint.Unadvise(this.adviseCookie);
					this.connectionPoint = null;
				}
				if ((this.cookie != null))
				{
					this.cookie.Disconnect();
				}
			}
			catch (System.Exception )
			{
			}
		}
		
		protected override void AttachInterfaces()
		{
			try
			{
				// GetOcx returns the object AxHost created; if the cast fails, the exception is
				// discarded and ocx stays null, so later wrapped calls throw
				// InvalidActiveXStateException.
				this.ocx = ((MMI32Lib._DMMI32)(this.GetOcx()));
			}
			catch (System.Exception )
			{
			}
		}
		
		/// <summary>
		/// The event fires only when a handler is attached, so an event from the control with no
		/// subscribers is ignored; sender is passed through unchanged, and every RaiseOn method
		/// below works the same way.
		/// </summary>
		internal void RaiseOnNewListData(object sender, _DMMI32Events_NewListDataEvent e)
		{
			if ((this.NewListData != null))
			{
				this.NewListData(sender, e);
			}
		}
		
		internal void RaiseOnKeyboardKeyPress(object sender, _DMMI32Events_KeyboardKeyPressEvent e)
		{
			if ((this.KeyboardKeyPress != null))
			{
				this.KeyboardKeyPress(sender, e);
			}
		}
		
		internal void RaiseOnTerminate(object sender, _DMMI32Events_TerminateEvent e)
		{
			if ((this.Terminate != null))
			{
				this.Terminate(sender, e);
			}
		}
		
		internal void RaiseOnSMasterConnect(object sender, _DMMI32Events_SMasterConnectEvent e)
		{
			if ((this.SMasterConnect != null))
			{
				this.SMasterConnect(sender, e);
			}
		}
		
		/// <summary>
		/// Hands the EventArgs to SMasterDisConnect handlers without inspecting them.
		/// </summary>
		internal void RaiseOnSMasterDisConnect(object sender, System.EventArgs e)
		{
			if ((this.SMasterDisConnect != null))
			{
				this.SMasterDisConnect(sender, e);
			}
		}
		
		internal void RaiseOnTimeChange(object sender, _DMMI32Events_TimeChangeEvent e)
		{
			if ((this.TimeChange != null))
			{
				this.TimeChange(sender, e);
			}
		}
		
		internal void RaiseOnSMasterInfo(object sender, _DMMI32Events_SMasterInfoEvent e)
		{
			if ((this.SMasterInfo != null))
			{
				this.SMasterInfo(sender, e);
			}
		}
		
		internal void RaiseOnNewTrendHistory(object sender, _DMMI32Events_NewTrendHistoryEvent e)
		{
			if ((this.NewTrendHistory != null))
			{
				this.NewTrendHistory(sender, e);
			}
		}
		
		internal void RaiseOnNewTrendData(object sender, _DMMI32Events_NewTrendDataEvent e)
		{
			if ((this.NewTrendData != null))
			{
				this.NewTrendData(sender, e);
			}
		}
		
		internal void RaiseOnAddAlarmPoints(object sender, _DMMI32Events_AddAlarmPointsEvent e)
		{
			if ((this.AddAlarmPoints != null))
			{
				this.AddAlarmPoints(sender, e);
			}
		}
		
		internal void RaiseOnAlarmData(object sender, _DMMI32Events_AlarmDataEvent e)
		{
			if ((this.AlarmData != null))
			{
				this.AlarmData(sender, e);
			}
		}
		
		internal void RaiseOnDelAlarmPoints(object sender, _DMMI32Events_DelAlarmPointsEvent e)
		{
			if ((this.DelAlarmPoints != null))
			{
				this.DelAlarmPoints(sender, e);
			}
		}
		
		internal void RaiseOnNewAlarmList(object sender, _DMMI32Events_NewAlarmListEvent e)
		{
			if ((this.NewAlarmList != null))
			{
				this.NewAlarmList(sender, e);
			}
		}
		
		/// <summary>
		/// Last of the raise methods; like the others, it does nothing when ScreenMessage has no
		/// handlers.
		/// </summary>
		internal void RaiseOnScreenMessage(object sender, _DMMI32Events_ScreenMessageEvent e)
		{
			if ((this.ScreenMessage != null))
			{
				this.ScreenMessage(sender, e);
			}
		}
	}
}
