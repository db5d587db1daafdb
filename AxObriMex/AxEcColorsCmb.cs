/*
 * Hosts an ActiveX color combo box inside Windows Forms by deriving from AxHost. When the host
 * creates the control, AttachInterfaces casts the raw control object to _DEcColorsCmb and stores
 * it in ocx. CreateSink then connects an event sink to that same object through a connection
 * point, and DetachSink disconnects it. Every public method first checks ocx and throws
 * InvalidActiveXStateException while it is null. Otherwise it passes its arguments through
 * unchanged and returns the control's result. The internal RaiseOn methods turn incoming
 * notifications into the three public .NET events.
 */
using System;
using System.ComponentModel;
using System.Windows.Forms;

namespace AxObriMex
{
	/// <summary>
	/// The class id in ClsidAttribute matches the string given to the base constructor, so keep the
	/// two equal when either changes.
	/// </summary>
	[DesignTimeVisible(true)]
	[DefaultEvent("SelectedColorChanged")]
	[AxHost.ClsidAttribute("{9f0f9aee-9db1-4e93-8ab8-426ced573921}")]
	public class AxEcColorsCmb : AxHost
	{
		#region Member variables
		/// <summary>
		/// Stays null until AttachInterfaces succeeds, and every wrapper method tests it. A failed
		/// cast there therefore surfaces later as InvalidActiveXStateException, not at attach time.
		/// </summary>
		private ObriMex._DEcColorsCmb ocx = null;

		private AxEcColorsCmbEventMulticaster eventMulticaster;
		/// <summary>
		/// Set in CreateSink together with eventMulticaster; it holds the connection-point link
		/// that DetachSink disconnects.
		/// </summary>
		private AxHost.ConnectionPointCookie cookie;
		#endregion

		#region Event declarations
		/// <summary>
		/// ColorsComboHandler - Hook up SelectedColorChanged notifications
		/// </summary>
		public event _DEcColorsCmbEvents_SelectedColorChangedEventHandler SelectedColorChanged;

		/// <summary>
		/// ColorsComboHandler - Hook up SelectedColorChanging notifications
		/// </summary>
		public event _DEcColorsCmbEvents_SelectedColorChangingEventHandler SelectedColorChanging;

		/// <summary>
		/// ColorsComboHandler - Hook up ColorsComboListClosed notifications
		/// </summary>
		public event EventHandler ColorsComboListClosed;
		#endregion

		#region Construction and Initialization
		public AxEcColorsCmb() : base("9f0f9aee-9db1-4e93-8ab8-426ced573921")
		{
		}
		#endregion

		#region Method handling
		/// <summary>
		/// Like each method in this region, the guard turns a call made before the control exists,
		/// or after attaching failed, into InvalidActiveXStateException naming the method with the
		/// MethodInvoke kind.
		/// </summary>
		public virtual void ResetContent()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("ResetContent", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			this.ocx.ResetContent();
		}

		public virtual int GetCurSel()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("GetCurSel", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.GetCurSel();
		}

		public virtual void SetCurSel(int selPos)
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("SetCurSel", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			this.ocx.SetCurSel(selPos);
		}

		public virtual void SetIGACtrl(ObriMex.EcIGA iGAClass)
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("SetIGACtrl", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			this.ocx.SetIGACtrl(iGAClass);
		}

		public virtual int GetDroppedState()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("GetDroppedState", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.GetDroppedState();
		}

		public virtual void ShowDropDown(short showHide, short saveSelection)
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("ShowDropDown", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			this.ocx.ShowDropDown(showHide, saveSelection);
		}

		public virtual void SetEnabled(short enabled)
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("SetEnabled", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			this.ocx.SetEnabled(enabled);
		}

		public virtual int AddColor(string colorName, int colorIdx, int colorRGB)
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("AddColor", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.AddColor(colorName, colorIdx, colorRGB);
		}

		public virtual int InsertColor(int insertPos, string colorName, int colorIdx, int colorRGB)
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("InsertColor", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.InsertColor(insertPos, colorName, colorIdx, colorRGB);
		}

		public virtual int RemoveColor(int colorIdx)
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("RemoveColor", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.RemoveColor(colorIdx);
		}

		public virtual int ActivateColor(int colorIdx)
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("ActivateColor", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.ActivateColor(colorIdx);
		}

		public virtual int ModifyColorData(int colorIdx, string colorName, int colorRGB)
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("ModifyColorData", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.ModifyColorData(colorIdx, colorName, colorRGB);
		}

		public virtual int GetActiveColor()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("GetActiveColor", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.GetActiveColor();
		}
		#endregion

		#region Sink handling
		/// <summary>
		/// Passes ocx, so it depends on AttachInterfaces having set it first. If ocx is null or the
		/// connection cannot be made, the exception is swallowed and cookie stays unset. No control
		/// notifications then arrive through this sink.
		/// </summary>
		protected override void CreateSink()
		{
			try{
				// The multicaster is handed this control, which gives it a reference back to the
				// host whose internal RaiseOn methods it can call.
				eventMulticaster = new AxEcColorsCmbEventMulticaster(this);
				cookie = new AxHost.ConnectionPointCookie(this.ocx, eventMulticaster, typeof(ObriMex._DEcColorsCmbEvents));
			}
			catch(Exception){}
		}
	
		/// <summary>
		/// If CreateSink failed, cookie is null and Disconnect throws. The catch absorbs that, so
		/// detaching never raises an exception.
		/// </summary>
		protected override void DetachSink()
		{
			try{
				cookie.Disconnect();
			}
			catch(Exception){}
		}
		#endregion

		#region AttachInterfaces
		/// <summary>
		/// A failed cast is swallowed and leaves ocx null, which the wrapper methods then report
		/// when called.
		/// </summary>
		protected override void AttachInterfaces()
		{
			try{
				this.ocx = (ObriMex._DEcColorsCmb)this.GetOcx();
			}
			catch(Exception){}
		}
		#endregion

		#region Event generation
		/// <summary>
		/// Event generator for SelectedColorChanged
		/// </summary>
		internal void RaiseOnSelectedColorChanged(object sender, _DEcColorsCmbEvents_SelectedColorChangedEvent e)
		{
			// The null test skips raising when nothing is subscribed, because invoking an empty
			// event would throw NullReferenceException; the other two raisers follow the same
			// rule.
			if(SelectedColorChanged != null)
				SelectedColorChanged(sender, e);
		}

		/// <summary>
		/// Event generator for SelectedColorChanging
		/// </summary>
		internal void RaiseOnSelectedColorChanging(object sender, _DEcColorsCmbEvents_SelectedColorChangingEvent e)
		{
			if(SelectedColorChanging != null)
				SelectedColorChanging(sender, e);
		}

		/// <summary>
		/// Event generator for ColorsComboListClosed
		/// </summary>
		internal void RaiseOnColorsComboListClosed(object sender, EventArgs e)
		{
			if(ColorsComboListClosed != null)
				ColorsComboListClosed(sender, e);
		}
		#endregion
	}
}
