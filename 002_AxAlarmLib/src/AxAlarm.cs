/*
 * Wraps an ActiveX alarm control, identified by its class id, as a Windows Forms control. AxHost
 * creates the control and calls AttachInterfaces to cast it into ocx. It then calls CreateSink,
 * which connects an event object to the control's event interface, and DetachSink later
 * disconnects it. Every property and method except Enabled passes the call to ocx and throws
 * InvalidActiveXStateException while ocx is null. Alarm and NewDate are raised through
 * RaiseOnAlarm and RaiseOnNewDate, with small argument classes that carry the alarm index, time or
 * date strings.
 */
using Microsoft.Win32;
using System;
using System.ComponentModel;
using System.Runtime.InteropServices;
using System.Windows.Forms;

namespace AxAlarmLib {
	[ClsidAttribute("{7a5c88a0-ab5a-101d-85f5-6eba1ee93af4}")]
	[DesignTimeVisible(true)]
	[DefaultEvent("Alarm")]
	public class AxAlarm : AxHost {
		/// <summary>
		/// Stays null until AttachInterfaces succeeds, and every member that passes calls on checks
		/// it first.
		/// </summary>
		private AlarmLib._DAlarm ocx;
		
		private AxAlarmEventMulticaster eventMulticaster;
		
		/// <summary>
		/// Keeps the connection made in CreateSink so that DetachSink can disconnect it.
		/// </summary>
		private AxHost.ConnectionPointCookie cookie;
		
		public AxAlarm() : 
				base("7a5c88a0-ab5a-101d-85f5-6eba1ee93af4") {
			// Sends AxHost's about-box request to AboutBox, which throws if ocx does not exist
			// yet.
			SetAboutBoxDelegate(new AxHost.AboutBoxDelegate(AboutBox));
		}
		
		[DispId(1)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual System.String DateFormat {
			get {
				if ((ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("DateFormat", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.DateFormat;
			}
			set {
				if ((ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("DateFormat", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.DateFormat = value;
			}
		}
		
		[DispId(-514)]
		[Browsable(true)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public override bool Enabled {
			get {
				// Returns the base value until the control exists and its properties are valid.
				if (((ocx != null) 
							&& PropsValid())) {
					return ocx.Enabled;
				}
				return base.Enabled;
			}
			set {
				// The base property is set first, so the value is kept even while ocx is still
				// null.
				base.Enabled = value;
				if ((ocx != null)) {
					ocx.Enabled = value;
				}
			}
		}
		
		[DispId(2)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual System.String Version {
			get {
				if ((ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("Version", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.Version;
			}
			set {
				if ((ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("Version", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.Version = value;
			}
		}
		
		public event _DAlarmEvents_AlarmEventHandler Alarm;
		
		public event _DAlarmEvents_NewDateEventHandler NewDate;
		
		/// <summary>
		/// The index picks one alarm and is handed to the control unchanged.
		/// </summary>
		public virtual string get_AlarmTime(System.Int32 index) {
			if ((ocx == null)) {
				throw new AxHost.InvalidActiveXStateException("get_AlarmTime", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.get_AlarmTime(index);
		}
		
		public virtual void set_AlarmTime(System.Int32 index, string alarmTime) {
			if ((ocx == null)) {
				throw new AxHost.InvalidActiveXStateException("set_AlarmTime", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.set_AlarmTime(index, alarmTime);
		}
		
		public virtual void Clear() {
			if ((ocx == null)) {
				throw new AxHost.InvalidActiveXStateException("Clear", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.Clear();
		}
		
		public virtual void AboutBox() {
			if ((ocx == null)) {
				throw new AxHost.InvalidActiveXStateException("AboutBox", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.AboutBox();
		}
		
		protected override void CreateSink() {
			try {
				// Any exception here is swallowed, so cookie can stay null and no events arrive.
				eventMulticaster = new AxAlarmEventMulticaster(this);
				cookie = new AxHost.ConnectionPointCookie(ocx, eventMulticaster, typeof(AlarmLib._DAlarmEvents));
			}
			catch (System.Exception) {
			}
		}
		
		protected override void DetachSink() {
			try {
				// If CreateSink failed, cookie is null and the resulting exception is caught here.
				cookie.Disconnect();
			}
			catch (System.Exception) {
			}
		}
		
		protected override void AttachInterfaces() {
			try {
				// A failed cast is swallowed and leaves ocx null, so later member calls throw.
				ocx = ((AlarmLib._DAlarm)(GetOcx()));
			}
			catch (System.Exception) {
			}
		}
		
		internal void RaiseOnAlarm(object sender, _DAlarmEvents_AlarmEvent e) {
			// The null check skips the call when nothing is subscribed.
			if ((Alarm != null)) {
				Alarm(sender, e);
			}
		}
		
		internal void RaiseOnNewDate(object sender, _DAlarmEvents_NewDateEvent e) {
			if ((NewDate != null)) {
				NewDate(sender, e);
			}
		}
	}
	
	public class _DAlarmEvents_AlarmEvent {
		
		public int alarmIndex;
		
		public string timeNow;
		
		public _DAlarmEvents_AlarmEvent(int alarmIndex, string timeNow) {
			this.alarmIndex = alarmIndex;
			this.timeNow = timeNow;
		}
	}
	
	public delegate void _DAlarmEvents_AlarmEventHandler(object sender, _DAlarmEvents_AlarmEvent e);
	
	public class _DAlarmEvents_NewDateEvent {
		
		public string dateNow;
		
		public _DAlarmEvents_NewDateEvent(string dateNow) {
			this.dateNow = dateNow;
		}
	}
	
	public delegate void _DAlarmEvents_NewDateEventHandler(object sender, _DAlarmEvents_NewDateEvent e);
}
