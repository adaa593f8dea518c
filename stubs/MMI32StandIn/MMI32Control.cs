// STAND-IN, not the real thing: the simulator's MMI32 ActiveX control is a device that can't be
// had here. This plain managed class takes its place for nView (through MMI32axlib's
// CreateObject of the ProgId below): an in-memory table of model variables (real get and set,
// a few moving with model time) and the control's events, raised through a managed connection
// point from a WinForms timer so they arrive on the UI thread.
namespace MMI32StandIn
{
	using System;
	using System.Collections.Generic;
	using System.Globalization;
	using System.Linq;
	using System.Runtime.InteropServices;
	using System.Runtime.InteropServices.ComTypes;
	using MMI32Lib;

	[ComVisible(true)]
	[ProgId("MMI32.MMI32Ctrl.1")]
	[ClassInterface(ClassInterfaceType.None)]
	public class MMI32Control : _DMMI32, IConnectionPointContainer, IConnectionPoint
	{
		private readonly Dictionary<string, object> model = new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase)
		{
			{ "T", 0.0 }, { "szModel", "StandInModel" }, { "QQNIT", 3 }, { "qqrtsleep", 20 },
			{ "long", 42 }, { "double", 3.25 }, { "logical", true }, { "string", "text" },
			{ "rnd", 0 }, { "sin", 0.0 }, { "cos", 1.0 }, { "QQMXIT", 10 },
			{ "drnd", 0.0 }, { "QNDEX", 1000 }, { "QQCONT", 0 },
			{ "SME.SetState", 1 }, { "SME.LoadDI", 0 }, { "SME.LoadDI_Name", "" }, { "SME.SnapCmd", 0 },
			{ "SME.State", 1 }, { "SME.icList", "ic1;ic2" }, { "SME.LastIcLoaded", "ic1" }, { "SME.statustimer", 0 },
		};
		private readonly List<string> list = new List<string>();
		private string[] committed = new string[0];
		private readonly Dictionary<int, _DMMI32Events> sinks = new Dictionary<int, _DMMI32Events>();
		private int lastCookie;
		private readonly System.Windows.Forms.Timer timer = new System.Windows.Forms.Timer { Interval = 100 };
		private readonly Random random = new Random();
		private bool registered, connectPending, disconnectPending;
		private short ddn;
		private double modelTime;

		public MMI32Control()
		{
			timer.Tick += OnTick;
		}

		private void OnTick(object sender, EventArgs e)
		{
			if (disconnectPending)
			{
				disconnectPending = false;
				Raise(s => s.SMasterDisConnect());
			}
			if (!registered)
			{
				timer.Stop();
				return;
			}
			if (connectPending)
			{
				connectPending = false;
				Raise(s => s.SMasterConnect(ddn));
			}
			double before = modelTime;
			modelTime += timer.Interval / 1000.0;
			model["T"] = modelTime;
			model["sin"] = Math.Sin(modelTime);
			model["cos"] = Math.Cos(modelTime);
			model["rnd"] = random.Next(1000);
			model["drnd"] = random.NextDouble();
			if (committed.Length > 0)
				Raise(s => s.NewListData(modelTime));
			if (Math.Floor(modelTime) > Math.Floor(before))
				Raise(s => s.TimeChange(modelTime));
		}

		private void Raise(Action<_DMMI32Events> call)
		{
			foreach (_DMMI32Events sink in sinks.Values.ToArray())
				call(sink);
		}

		public bool RegisterScreen(short nType, short nPersonality, short nDDN)
		{
			ddn = nDDN;
			registered = connectPending = true;
			timer.Start();
			return true;
		}

		public bool UnRegisterScreen()
		{
			if (!registered)
				return false;
			registered = connectPending = false;
			disconnectPending = true;
			return true;
		}

		public short AddListVar(string szVarName)
		{
			if (!model.ContainsKey(szVarName))
				return -1;
			list.Add(szVarName);
			return (short)(list.Count - 1);
		}

		public bool CommitList()
		{
			committed = list.ToArray();
			return true;
		}

		public bool DeleteList()
		{
			list.Clear();
			committed = new string[0];
			return true;
		}

		public object Value(short nIndex) => nIndex >= 0 && nIndex < committed.Length ? model[committed[nIndex]] : null;

		public bool SetValue(string szVarName, object vVal)
		{
			if (!model.TryGetValue(szVarName, out object old))
				return false;
			try
			{
				model[szVarName] = Convert.ChangeType(vVal, old.GetType(), CultureInfo.InvariantCulture);
				return true;
			}
			catch (Exception)
			{
				return false;
			}
		}

		public int GetVarIndexByName(string szVarName) => Array.FindIndex(committed, n => string.Equals(n, szVarName, StringComparison.OrdinalIgnoreCase));

		public void FindConnectionPoint(ref Guid riid, out IConnectionPoint ppCP)
		{
			if (riid != typeof(_DMMI32Events).GUID)
				throw new COMException("No connection point for this interface.", unchecked((int)0x80040200));
			ppCP = this;
		}

		public void GetConnectionInterface(out Guid pIID) => pIID = typeof(_DMMI32Events).GUID;

		public void GetConnectionPointContainer(out IConnectionPointContainer ppCPC) => ppCPC = this;

		public void Advise(object pUnkSink, out int pdwCookie)
		{
			pdwCookie = ++lastCookie;
			sinks[pdwCookie] = (_DMMI32Events)pUnkSink;
		}

		/// <summary>
		/// An unknown cookie is silently ignored here, since Dictionary.Remove just returns false;
		/// a COM connection point answers Unadvise for a cookie it never handed out with the
		/// CONNECT_E_NOCONNECTION error instead.
		/// </summary>
		public void Unadvise(int dwCookie) => sinks.Remove(dwCookie);

		public void EnumConnectionPoints(out IEnumConnectionPoints ppEnum) => throw new NotImplementedException();
		public void EnumConnections(out IEnumConnections ppEnum) => throw new NotImplementedException();
		public short TerminateScreen(short nDDN, short nType) => throw new NotImplementedException();
		public object GetValue(string szVarName) => throw new NotImplementedException();
		public bool UpdateData() => throw new NotImplementedException();
		public bool RemoveListVar(short nIndex) => throw new NotImplementedException();
		public bool ReplaceVar(short nIndex, string szVarName) => throw new NotImplementedException();
		public bool QueryScreenType(short nType, short nPersonality, short nDDN) => throw new NotImplementedException();
		public short GetType(short nIndex) => throw new NotImplementedException();
		public bool SetListValue(short nIndex, object vVal) => throw new NotImplementedException();
		public object GetLocalValue(string szVarName) => throw new NotImplementedException();
		public object GetGlobalValue(string szVarName) => throw new NotImplementedException();
		public bool SetGlobalValue(string szVarName, object vVal) => throw new NotImplementedException();
		public bool LogAction(string szMsg) => throw new NotImplementedException();
		public short TerminateAllScreens(short nDDN) => throw new NotImplementedException();
		public bool SendKeyPress(short nKeyCode, short nSendTo, short nSource) => throw new NotImplementedException();
		public bool SetLocalValue(string szVarName, object vVal) => throw new NotImplementedException();
		public int GetDatabaseID() => throw new NotImplementedException();
		public bool GetScreenPosition(short nDDN, short nType, ref short x, ref short y, ref short w, ref short h) => throw new NotImplementedException();
		public short AddLocalListVar(string szVarName) => throw new NotImplementedException();
		public short AddGlobalListVar(string szVarName) => throw new NotImplementedException();
		public bool GetTrendHistory(string szVarName, int nTrendId) => throw new NotImplementedException();
		public bool GetTrendDataPoint(string szVarName, double dTime, ref float fVal) => throw new NotImplementedException();
		public bool StopTrendUpdates(int nTrendId) => throw new NotImplementedException();
		public bool SendKbdCmd(int nCmd, int nParam1, int nParam2) => throw new NotImplementedException();
		public void ClickMouse() => throw new NotImplementedException();
		public bool RequestAlarmInfo() => throw new NotImplementedException();
		public bool StopAlarmInfo() => throw new NotImplementedException();
		public void LockAlarmData() => throw new NotImplementedException();
		public void UnLockAlarmData() => throw new NotImplementedException();
		public int AlarmIdFromIndex(int nIndex) => throw new NotImplementedException();
		public object GetAlarmAttribute(int nAlarmId, int nAttrNum) => throw new NotImplementedException();
		public bool GetAlarmData(int nAlarmId, ref int nNumAttributes, ref object PV, ref object AlmStus, ref object AckStus) => throw new NotImplementedException();
		public int GetDelAlmPoint(int nIndex) => throw new NotImplementedException();
		public bool AckAlm(short nAlarmId) => throw new NotImplementedException();
		public bool SendAckList() => throw new NotImplementedException();
		public bool SendScreenMessage(int nDDN, int nScreenType, int nPersonality, int nVertID, int nMsgKey, int nParam1, int nParam2, double dParam1, string szParam1, string szParam2) => throw new NotImplementedException();
		public bool QueryScreenName(string szAppName) => throw new NotImplementedException();
		public double QueryLargeChange() => throw new NotImplementedException();
		public double QuerySmallChange() => throw new NotImplementedException();
		public void AboutBox() => throw new NotImplementedException();
	}
}
