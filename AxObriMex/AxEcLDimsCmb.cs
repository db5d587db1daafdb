using System;
using System.Windows.Forms;
using System.ComponentModel;

namespace AxObriMex
{
	/// <summary>
	/// The CLSID here must match the string passed to the base constructor, since AxHost uses it to
	/// create the ActiveX control.
	/// </summary>
	[System.Windows.Forms.AxHost.ClsidAttribute("{09c7a9f0-1e24-4d61-9646-df4fa2271e1f}")]
	[DesignTimeVisible( true), DefaultEvent("SelectedLDimChanged")]
	public  class AxEcLDimsCmb : AxHost
	{
		/// <summary>
		/// Stays null until AttachInterfaces succeeds; every wrapper method checks it and throws
		/// InvalidActiveXStateException rather than call into a control that is not created yet.
		/// </summary>
		private ObriMex._DEcLDimsCmb ocx;

		public AxEcLDimsCmb() : base("09c7a9f0-1e24-4d61-9646-df4fa2271e1f")
		{
		}

		#region 定义事件

		/// <summary>
		///选择的 LDims 对象发生改变
		/// </summary>
		public event _DEcLDimsCmbEvents_SelectedLDimChangedEventHandler SelectedLDimChanged;

		/// <summary>
		///选择的 LDims 对象即将发生改变
		/// </summary>
		public event _DEcLDimsCmbEvents_SelectedLDimChangingEventHandler SelectedLDimChanging;

		/// <summary>
		///对象显示的 LDims 列表关闭
		/// </summary>
		public event System.EventHandler LDimsComboListClosed;

		#endregion
			#region ActiveX 方法

		/// <summary>
		/// 清空列表中所有项
		/// </summary>
		public virtual void ResetContent()
		{
			// Calling before the control handle exists throws instead of failing silently.
			if( ocx == null ) 
				throw new AxHost.InvalidActiveXStateException( "ResetContent" , AxHost.ActiveXInvokeKind.MethodInvoke );
			ocx.ResetContent();
		}

		/// <summary>
		/// 获取当前选中的索引值
		/// </summary>
		/// <returns>整型 当前选中索引值</returns>
		public virtual int GetCurSel()
		{
			if( ocx == null ) 
				throw new AxHost.InvalidActiveXStateException( "GetCurSel" , AxHost.ActiveXInvokeKind.MethodInvoke );
			// A negative result is passed through unchanged.
			return ocx.GetCurSel();
		}

		/// <summary>
		/// 设置当前选中的项
		/// </summary>
		/// <param name="selPos">整型 输入的索引值</param>
		public virtual void SetCurSel(int selPos)
		{
			if( ocx == null ) 
				throw new AxHost.InvalidActiveXStateException( "SetCurSel" , AxHost.ActiveXInvokeKind.MethodInvoke );
			ocx.SetCurSel(selPos);
		}

		/// <summary>
		/// 设置 IGA 对象到控件里
		/// </summary>
		/// <param name="iGAClass">IGA对象类</param>
		public virtual void SetIGACtrl(ObriMex.EcIGA iGAClass)
		{
			if( ocx == null ) 
				throw new AxHost.InvalidActiveXStateException( "SetIGACtrl" , AxHost.ActiveXInvokeKind.MethodInvoke );
			ocx.SetIGACtrl(iGAClass);
		}

		/// <summary>
		/// 取得显示下拉列表的状态
		/// </summary>
		/// <returns>WPARAM 非0是显示的</returns>
		public virtual int GetDroppedState()
		{
			if( ocx == null ) 
				throw new AxHost.InvalidActiveXStateException( "GetDroppedState" , AxHost.ActiveXInvokeKind.MethodInvoke );
			// Non-zero means the drop-down list is shown, zero means hidden.
			return ocx.GetDroppedState();
		}

		/// <summary>
		/// 显示下拉列表
		/// </summary>
		/// <param name="showHide">输入的显示标志</param>
		public virtual void ShowDropDown(short showHide, short saveSelection)
		{
			if( ocx == null ) 
				throw new AxHost.InvalidActiveXStateException( "ShowDropDown" , AxHost.ActiveXInvokeKind.MethodInvoke );
			ocx.ShowDropDown(showHide, saveSelection);
		}

		/// <summary>
		/// 设置当前项的许可状态
		/// </summary>
		/// <param name="enabled">输入的许可标志</param>
		public virtual void SetEnabled(short enabled)
		{
			if( ocx == null ) 
				throw new AxHost.InvalidActiveXStateException( "SetEnabled" , AxHost.ActiveXInvokeKind.MethodInvoke );
			ocx.SetEnabled(enabled);
		}

		/// <summary>
		/// 往下拉列表里面添加一个 LDims 显示对象
		/// </summary>
		/// <param name="lDimName">显示的名称</param>
		/// <param name="lDimIdx">当前关联的 LDims 对象的索引值</param>
		/// <returns>整型 对象列表中的添加位置</returns>
		public virtual int AddLDim(string lDimName, int lDimIdx)
		{
			if( ocx == null ) 
				throw new AxHost.InvalidActiveXStateException( "AddLDim" , AxHost.ActiveXInvokeKind.MethodInvoke );
			// The returned value is the position in the list, which can differ from lDimIdx;
			// callers must keep the two apart.
			return ocx.AddLDim(lDimName, lDimIdx);
		}

		/// <summary>
		/// 在指定位置添加一个 LDims 显示对象
		/// </summary>
		/// <param name="insertPos">输入的添加 LDims 对象的位置</param>
		/// <param name="lDimName">显示的名称</param>
		/// <param name="lDimIdx">当前关联的 LDims 对象的索引值</param>
		/// <returns>整型 对象列表中的添加位置</returns>
		public virtual int InsertLDim(int insertPos, string lDimName, int lDimIdx)
		{
			if( ocx == null ) 
				throw new AxHost.InvalidActiveXStateException( "InsertLDim" , AxHost.ActiveXInvokeKind.MethodInvoke );
			// The return is the position actually used, which may differ from insertPos.
			return ocx.InsertLDim(insertPos, lDimName, lDimIdx);
		}

		/// <summary>
		/// 移除下拉列表中一个 LDim 对象
		/// </summary>
		/// <param name="lDimIdx">需要移除的 LDim 对象索引</param>
		/// <returns>整型 移除成功返回当前位置</returns>
		public virtual int RemoveLDim(int lDimIdx)
		{
			if( ocx == null ) 
				throw new AxHost.InvalidActiveXStateException( "RemoveLDim" , AxHost.ActiveXInvokeKind.MethodInvoke );
			// lDimIdx is the associated object index, not the list position returned by AddLDim or
			// InsertLDim.
			return ocx.RemoveLDim(lDimIdx);
		}

		/// <summary>
		/// 激活一个 LDim
		/// </summary>
		/// <param name="lDimIdx">输入的 LDim 对象的索引值</param>
		/// <returns>整型 执行结果</returns>
		public virtual int ActivateLDim(int lDimIdx)
		{
			if( ocx == null ) 
				throw new AxHost.InvalidActiveXStateException( "ActivateLDim" , AxHost.ActiveXInvokeKind.MethodInvoke );
			return ocx.ActivateLDim(lDimIdx);
		}

		/// <summary>
		/// 更改一个 LDims 显示对象的显示内容
		/// </summary>
		/// <param name="lDimIdx">输入的 LDim 显示对象的索引值</param>
		/// <param name="lDimName">输入的新的显示字符串</param>
		/// <returns>整型 执行结果</returns>
		public virtual int ModifyLDimData(int lDimIdx, string lDimName)
		{
			if( ocx == null ) 
				throw new AxHost.InvalidActiveXStateException( "ModifyLDimData" , AxHost.ActiveXInvokeKind.MethodInvoke );
			return ocx.ModifyLDimData(lDimIdx, lDimName);
		}

		/// <summary>
		/// 获取当前激活的 LDim 对象
		/// </summary>
		/// <returns>整型 当前激活 LDims 对象的索引值</returns>
		public virtual int GetActiveLDim()
		{
			if( ocx == null ) 
				throw new AxHost.InvalidActiveXStateException( "GetActiveLDim" , AxHost.ActiveXInvokeKind.MethodInvoke );
			return ocx.GetActiveLDim();
		}

		#endregion
		#region ActiveX Event Routing

		/// <summary>
		/// Created together with the cookie in CreateSink; the multicaster forwards control events
		/// to the Raise methods below.
		/// </summary>
		private AxEcLDimsCmbEventMulticaster eventMulticaster;
		private AxHost.ConnectionPointCookie cookie;
		/// <summary>
		/// Exceptions are swallowed, so if ocx is null or the connection fails, no events are
		/// raised and nothing reports it.
		/// </summary>
		protected override void CreateSink()
		{
			try
			{
				eventMulticaster = new AxEcLDimsCmbEventMulticaster( this );
				// The cookie ties the sink to the control's event interface; DetachSink needs it
				// to disconnect.
				cookie = new AxHost.ConnectionPointCookie( this.ocx, eventMulticaster , typeof( ObriMex._DEcLDimsCmbEvents ) );
			}
			catch(System.Exception)
			{
			}
		}

		/// <summary>
		/// If CreateSink failed, cookie is null and the resulting exception is swallowed here.
		/// </summary>
		protected override void DetachSink()
		{
			try
			{
				cookie.Disconnect();
			}
			catch(System.Exception)
			{
			}
		}

		/// <summary>
		/// A failed cast leaves ocx null, after which every method throws
		/// InvalidActiveXStateException.
		/// </summary>
		protected override void AttachInterfaces()
		{
			try
			{
				ocx = (ObriMex._DEcLDimsCmb) this.GetOcx();
			}
			catch(System.Exception)
			{
			}
		}

		/// <summary>
		/// The null check skips the call when no handler is attached.
		/// </summary>
		internal void RaiseOnSelectedLDimChanged(object sender, _DEcLDimsCmbEvents_SelectedLDimChangedEvent e)
		{
			if ( SelectedLDimChanged != null )
				SelectedLDimChanged(sender, e);
		}

		internal void RaiseOnSelectedLDimChanging(object sender, _DEcLDimsCmbEvents_SelectedLDimChangingEvent e)
		{
			if ( SelectedLDimChanging != null )
				SelectedLDimChanging(sender, e);
		}

		internal void RaiseOnLDimsComboListClosed(object sender, EventArgs e)
		{
			if ( LDimsComboListClosed != null )
				LDimsComboListClosed(sender, e);
		}
		#endregion
	}
}
