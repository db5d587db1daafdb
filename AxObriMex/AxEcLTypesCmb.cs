/*
 * Hosts an ActiveX line-type combo box in Windows Forms through AxHost, with the same flow as the
 * color combo wrapper. AttachInterfaces stores the cast control in ocx, and CreateSink connects an
 * event sink to it via a connection point. DetachSink disconnects that link. Each public method
 * checks ocx, throws InvalidActiveXStateException if it is null, and otherwise forwards its
 * arguments and result unchanged. The internal RaiseOn methods deliver notifications to the three
 * public events.
 */
using System;
using System.ComponentModel;
using System.Windows.Forms;

namespace AxObriMex
{
	/// <summary>
	/// The class id here must stay the same as the string passed to the base constructor.
	/// </summary>
	[DesignTimeVisible(true)]
	[DefaultEvent("SelectedLTypeChanged")]
	[AxHost.ClsidAttribute("{85de91a7-28d6-4b5f-a647-7a30b6c06728}")]
	public class AxEcLTypesCmb : AxHost
	{
		#region Member variables
		/// <summary>
		/// Null until AttachInterfaces casts the control successfully; each method below checks it
		/// before calling through.
		/// </summary>
		private ObriMex._DEcLTypesCmb ocx = null;

		private AxEcLTypesCmbEventMulticaster eventMulticaster;
		/// <summary>
		/// Created in CreateSink and used only by DetachSink to break the event connection.
		/// </summary>
		private AxHost.ConnectionPointCookie cookie;
		#endregion

		#region Event declarations
		/// <summary>
		/// LTypesComboHandler - Hook up SelectedLTypeChanged notifications
		/// </summary>
		public event _DEcLTypesCmbEvents_SelectedLTypeChangedEventHandler SelectedLTypeChanged;

		/// <summary>
		/// LTypesComboHandler - Hook up SelectedLTypeChanging notifications
		/// </summary>
		public event _DEcLTypesCmbEvents_SelectedLTypeChangingEventHandler SelectedLTypeChanging;

		/// <summary>
		/// LTypesComboHandler - Hook up LTypesComboListClosed notifications
		/// </summary>
		public event EventHandler LTypesComboListClosed;
		#endregion

		#region Construction and Initialization
		public AxEcLTypesCmb() : base("85de91a7-28d6-4b5f-a647-7a30b6c06728")
		{
		}
		#endregion

		#region Method handling
		/// <summary>
		/// As in every method of this region, the ocx guard reports a missing or unattached control
		/// as InvalidActiveXStateException with this method's name and MethodInvoke.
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

		/// <summary>
		/// The returned int comes straight from the control, and the wrapper does not check it.
		/// </summary>
		public virtual int AddLType(string lTypeName, int lTypeIdx)
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("AddLType", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.AddLType(lTypeName, lTypeIdx);
		}

		public virtual int InsertLType(int insertPos, string lTypeName, int lTypeIdx)
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("InsertLType", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.InsertLType(insertPos, lTypeName, lTypeIdx);
		}

		public virtual int RemoveLType(int lTypeIdx)
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("RemoveLType", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.RemoveLType(lTypeIdx);
		}

		public virtual int ActivateLType(int lTypeIdx)
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("ActivateLType", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.ActivateLType(lTypeIdx);
		}

		public virtual int ModifyLTypeData(int lTypeIdx, string lTypeName)
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("ModifyLTypeData", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.ModifyLTypeData(lTypeIdx, lTypeName);
		}

		public virtual int GetActiveLType()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("GetActiveLType", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.GetActiveLType();
		}
		#endregion

		#region Sink handling
		/// <summary>
		/// Relies on ocx already being set by AttachInterfaces. A null ocx or a failed connection
		/// throws inside the try, the catch discards it, and cookie stays null.
		/// </summary>
		protected override void CreateSink()
		{
			try{
				// The multicaster receives this host, giving it a path back to the internal
				// RaiseOn methods.
				eventMulticaster = new AxEcLTypesCmbEventMulticaster(this);
				cookie = new AxHost.ConnectionPointCookie(this.ocx, eventMulticaster, typeof(ObriMex._DEcLTypesCmbEvents));
			}
			catch(Exception){}
		}
	
		/// <summary>
		/// When CreateSink failed, cookie is null and Disconnect throws. The empty catch keeps that
		/// from escaping.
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
		/// On a failed cast the exception is discarded and ocx stays null, so later method calls
		/// throw InvalidActiveXStateException.
		/// </summary>
		protected override void AttachInterfaces()
		{
			try{
				this.ocx = (ObriMex._DEcLTypesCmb)this.GetOcx();
			}
			catch(Exception){}
		}
		#endregion

		#region Event generation
		/// <summary>
		/// Event generator for SelectedLTypeChanged
		/// </summary>
		internal void RaiseOnSelectedLTypeChanged(object sender, _DEcLTypesCmbEvents_SelectedLTypeChangedEvent e)
		{
			// The subscriber check avoids a NullReferenceException when no handler is attached;
			// the two raisers below work the same way.
			if(SelectedLTypeChanged != null)
				SelectedLTypeChanged(sender, e);
		}

		/// <summary>
		/// Event generator for SelectedLTypeChanging
		/// </summary>
		internal void RaiseOnSelectedLTypeChanging(object sender, _DEcLTypesCmbEvents_SelectedLTypeChangingEvent e)
		{
			if(SelectedLTypeChanging != null)
				SelectedLTypeChanging(sender, e);
		}

		/// <summary>
		/// Event generator for LTypesComboListClosed
		/// </summary>
		internal void RaiseOnLTypesComboListClosed(object sender, EventArgs e)
		{
			if(LTypesComboListClosed != null)
				LTypesComboListClosed(sender, e);
		}
		#endregion
	}
}
