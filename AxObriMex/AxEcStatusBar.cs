using System;
using System.Windows.Forms;
using System.ComponentModel;

namespace AxObriMex
{
	/// <summary>
	/// Must match the CLSID string passed to the base constructor below.
	/// </summary>
	[System.Windows.Forms.AxHost.ClsidAttribute("{eaa6e0b1-80ff-480e-996a-adc3dbd1b1d1}")]
	[DefaultEvent("SBItemLButtonDblClk")]
	[DesignTimeVisible( true)]
	public  class AxEcStatusBar : AxHost
	{
		/// <summary>
		/// Null until AttachInterfaces succeeds; each method below throws
		/// InvalidActiveXStateException while it is null.
		/// </summary>
		private ObriMex._DEcStatusBar ocx;

		public AxEcStatusBar() : base("eaa6e0b1-80ff-480e-996a-adc3dbd1b1d1")
		{
		}

		#region 定义事件

		/// <summary>
		///鼠标左键双击状态栏项目
		/// </summary>
		public event _DEcStatusBarEvents_SBItemLButtonDblClkEventHandler SBItemLButtonDblClk;

		/// <summary>
		///鼠标左键按下状态栏项目
		/// </summary>
		public event _DEcStatusBarEvents_SBItemLButtonDownEventHandler SBItemLButtonDown;

		/// <summary>
		///鼠标左键单击状态栏项目
		/// </summary>
		public event _DEcStatusBarEvents_SBItemLButtonUpEventHandler SBItemLButtonUp;

		/// <summary>
		///鼠标右键按下状态栏项目
		/// </summary>
		public event _DEcStatusBarEvents_SBItemRButtonDownEventHandler SBItemRButtonDown;

		/// <summary>
		///鼠标右键单击状态栏项目
		/// </summary>
		public event _DEcStatusBarEvents_SBItemRButtonUpEventHandler SBItemRButtonUp;

		/// <summary>
		///鼠标单击进度条按钮
		/// </summary>
		public event _DEcStatusBarEvents_SBButtonClickedEventHandler SBButtonClicked;

		#endregion
			#region ActiveX 方法

		/// <summary>
		/// 设置IGA对象到控件里
		/// </summary>
		/// <param name="iGAClass">IGA对象类</param>
		public virtual void SetIGACtrl(ObriMex.EcIGA iGAClass)
		{
			if( ocx == null ) 
				throw new AxHost.InvalidActiveXStateException( "SetIGACtrl" , AxHost.ActiveXInvokeKind.MethodInvoke );
			ocx.SetIGACtrl(iGAClass);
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
		/// 设置子项目的许可状态
		/// </summary>
		/// <param name="sBItemID">有效子项目的 ID 值</param>
		/// <param name="enabled">输入的许可标志</param>
		public virtual void SetItemEnabled(int sBItemID, short enabled)
		{
			// sBItemID must name an item already added with AddSBItem.
			if( ocx == null ) 
				throw new AxHost.InvalidActiveXStateException( "SetItemEnabled" , AxHost.ActiveXInvokeKind.MethodInvoke );
			ocx.SetItemEnabled(sBItemID, enabled);
		}

		/// <summary>
		/// 添加一个状态栏项目
		/// </summary>
		/// <param name="sBItemID">项目的 ID 值</param>
		/// <param name="sBItemType">项目的显示类型</param>
		/// <param name="sBItemFormat">文字方向格式</param>
		/// <param name="sBItemPos">添加项目的位置(-1为尾部添加)</param>
		/// <param name="sBItemWidth">项目宽度(-1为自动调整)</param>
		/// <returns>WPARAM 添加操作结果</returns>
		public virtual int AddSBItem(int sBItemID, short sBItemType, int sBItemFormat, short sBItemPos, int sBItemWidth)
		{
			if( ocx == null ) 
				throw new AxHost.InvalidActiveXStateException( "AddSBItem" , AxHost.ActiveXInvokeKind.MethodInvoke );
			// sBItemPos -1 appends at the end and sBItemWidth -1 lets the control size the item;
			// the short types must match the control's interface.
			return ocx.AddSBItem(sBItemID, sBItemType, sBItemFormat, sBItemPos, sBItemWidth);
		}

		/// <summary>
		/// 移除一个状态栏子项目
		/// </summary>
		/// <param name="sBItemID">待移除的子项目的 ID 值</param>
		/// <returns>WPARAM 操作结果</returns>
		public virtual int RemoveSBItem(int sBItemID)
		{
			if( ocx == null ) 
				throw new AxHost.InvalidActiveXStateException( "RemoveSBItem" , AxHost.ActiveXInvokeKind.MethodInvoke );
			return ocx.RemoveSBItem(sBItemID);
		}

		/// <summary>
		/// 配置一个状态栏子项目
		/// </summary>
		/// <param name="sBItemID">需要配置的项目的 ID 值</param>
		/// <param name="fGColor">前景色</param>
		/// <param name="bKColor">背景色</param>
		/// <returns>WPARAM 操作结果</returns>
		public virtual int ConfigureSBItem(int sBItemID, int fGColor, int bKColor)
		{
			if( ocx == null ) 
				throw new AxHost.InvalidActiveXStateException( "ConfigureSBItem" , AxHost.ActiveXInvokeKind.MethodInvoke );
			// Colours are passed as plain ints with no conversion from System.Drawing.Color, so
			// callers must supply the control's colour format.
			return ocx.ConfigureSBItem(sBItemID, fGColor, bKColor);
		}

		/// <summary>
		/// 设置一个子项目的提示文字
		/// </summary>
		/// <param name="sBItemID">输入的子项目的 ID 值</param>
		/// <param name="sBItemText">需要设置的文字字符串</param>
		/// <returns>WPARAM 操作结果 0成功</returns>
		public virtual int SetSBItemText(int sBItemID, string sBItemText)
		{
			if( ocx == null ) 
				throw new AxHost.InvalidActiveXStateException( "SetSBItemText" , AxHost.ActiveXInvokeKind.MethodInvoke );
			// Zero means success; the result is not checked here, so callers must test it.
			return ocx.SetSBItemText(sBItemID, sBItemText);
		}

		/// <summary>
		/// 给一个项目添加一个扩展型信息，用于 Windows 系统的其他用途
		/// </summary>
		/// <param name="sBItemID">输入的有效项目的 ID 值</param>
		/// <param name="extData">需要加入的扩展的信息数据，可以用此数据进行各种软件扩展</param>
		/// <returns>WPARAM 操作结果码  ==0是成功</returns>
		public virtual int SetSBItemExtData(int sBItemID, int extData)
		{
			if( ocx == null ) 
				throw new AxHost.InvalidActiveXStateException( "SetSBItemExtData" , AxHost.ActiveXInvokeKind.MethodInvoke );
			// The int value is stored per item and read back with GetSBItemExtData; a value of 0
			// cannot be told apart from a failed read.
			return ocx.SetSBItemExtData(sBItemID, extData);
		}

		/// <summary>
		/// 获取一个之前加入了扩展信息的项目的扩展信息数据
		/// </summary>
		/// <param name="sBItemID">输入的有效项目的 ID 值</param>
		/// <returns>WPARAM 获取的扩展信息数据</returns>
		public virtual int GetSBItemExtData(int sBItemID)
		{
			if( ocx == null ) 
				throw new AxHost.InvalidActiveXStateException( "GetSBItemExtData" , AxHost.ActiveXInvokeKind.MethodInvoke );
			return ocx.GetSBItemExtData(sBItemID);
		}

		/// <summary>
		/// 设置一个进度条显示类型的项目为进度条类型
		/// </summary>
		/// <param name="sBItemID">输入的项目的 ID 值</param>
		/// <param name="minProgressValue">进度值的下限输入值</param>
		/// <param name="maxProgressValue">进度值的上限输入值</param>
		/// <param name="startProgressValue">进度值的初始化值</param>
		/// <param name="progressText">进度条的说明文字</param>
		/// <returns>WPARAM 操作结果</returns>
		public virtual int SetProgressItem(int sBItemID, int minProgressValue, int maxProgressValue, int startProgressValue, string progressText)
		{
			if( ocx == null ) 
				throw new AxHost.InvalidActiveXStateException( "SetProgressItem" , AxHost.ActiveXInvokeKind.MethodInvoke );
			// The item becomes a progress item here; SetProgressPos and GetProgressPos only apply
			// after this or SetProgressItemBtn.
			return ocx.SetProgressItem(sBItemID, minProgressValue, maxProgressValue, startProgressValue, progressText);
		}

		/// <summary>
		/// 设置一个状态栏类型为进度条的项目的进度条进度
		/// </summary>
		/// <param name="sBItemID">输入的有效项目的 ID 值</param>
		/// <param name="progressValue">需要更改的进度值</param>
		/// <returns>WPARAM 操作结果 操作值 0成功</returns>
		public virtual int SetProgressPos(int sBItemID, int progressValue)
		{
			if( ocx == null ) 
				throw new AxHost.InvalidActiveXStateException( "SetProgressPos" , AxHost.ActiveXInvokeKind.MethodInvoke );
			// Zero means success; the value is passed through without clamping to the range set in
			// SetProgressItem.
			return ocx.SetProgressPos(sBItemID, progressValue);
		}

		/// <summary>
		/// 重置进度条的的杂色闪烁属性值
		/// </summary>
		/// <param name="sBItemID">ID 值</param>
		/// <returns>int</returns>
		public virtual int ResetProgressState(int sBItemID)
		{
			if( ocx == null ) 
				throw new AxHost.InvalidActiveXStateException( "ResetProgressState" , AxHost.ActiveXInvokeKind.MethodInvoke );
			return ocx.ResetProgressState(sBItemID);
		}

		/// <summary>
		/// 获取状态栏类型为进度条的项目的进度条进度
		/// </summary>
		/// <param name="sBItemID">输入的有效项目的 ID 值</param>
		/// <param name="pProgressValue">输出的项目的进度条的进度</param>
		/// <returns>WPARAM 操作结果</returns>
		public virtual int GetProgressPos(int sBItemID, ref int pProgressValue)
		{
			if( ocx == null ) 
				throw new AxHost.InvalidActiveXStateException( "GetProgressPos" , AxHost.ActiveXInvokeKind.MethodInvoke );
			// The progress value comes back through the ref parameter; the return value only
			// reports success or failure.
			return ocx.GetProgressPos(sBItemID, ref pProgressValue);
		}

		/// <summary>
		/// 设置一个进度条子项目的附加信息
		/// </summary>
		/// <param name="sBItemID">输入的有效项目的 ID 值</param>
		/// <param name="progressSubInfo">添加的附加信息内容</param>
		/// <returns>WPARAM 操作结果  操作值 0成功</returns>
		public virtual int SetProgressItemSubInfo(int sBItemID, string progressSubInfo)
		{
			if( ocx == null ) 
				throw new AxHost.InvalidActiveXStateException( "SetProgressItemSubInfo" , AxHost.ActiveXInvokeKind.MethodInvoke );
			return ocx.SetProgressItemSubInfo(sBItemID, progressSubInfo);
		}

		/// <summary>
		/// 显示一个通知框文字
		/// </summary>
		/// <param name="sBItemID">输入的状态栏子项目的 ID 值，如果此值等于 m_SBItemIDMainFrame 则是主框架的项目，否则是栏位子项目</param>
		/// <param name="sBItemText">输入的框体显示文本</param>
		/// <param name="sBTextType">类型值 GENERNAL_TYPE普通类型 WARNING_TYPE警告类型 ERROR_TYPE错误类型 MESSAGE_TYPE提示类型</param>
		/// <param name="sBTextElapse">时间参数 VARIABLE_TIME小时变通知区域 CONSTANT_TIME小时通知区域 TIME_NOT_TERMINATED不消失</param>
		/// <returns>整型 操作结果</returns>
		public virtual int SetSBItemTextEx(int sBItemID, string sBItemText, int sBTextType, int sBTextElapse)
		{
			if( ocx == null ) 
				throw new AxHost.InvalidActiveXStateException( "SetSBItemTextEx" , AxHost.ActiveXInvokeKind.MethodInvoke );
			// sBTextType and sBTextElapse take the constants named in the summary; the wrapper
			// passes them through unchecked.
			return ocx.SetSBItemTextEx(sBItemID, sBItemText, sBTextType, sBTextElapse);
		}

		/// <summary>
		/// 设置一个进度条按钮属性的状态栏子项目
		/// </summary>
		/// <param name="sBItemID">输入的有效项目的 ID 值</param>
		/// <param name="minProgressValue">进度条的最小输入值</param>
		/// <param name="maxProgressValue">进度条的最大输入值</param>
		/// <param name="startProgressValue">进度条的初始值</param>
		/// <param name="progressText">进度条显示的文字</param>
		/// <param name="buttonText">按钮的显示文字</param>
		/// <returns>整型 成功 返回0 失败 返回-1</returns>
		public virtual int SetProgressItemBtn(int sBItemID, int minProgressValue, int maxProgressValue, int startProgressValue, string progressText, string buttonText)
		{
			if( ocx == null ) 
				throw new AxHost.InvalidActiveXStateException( "SetProgressItemBtn" , AxHost.ActiveXInvokeKind.MethodInvoke );
			// Returns 0 on success and -1 on failure; clicks on the button arrive through
			// SBButtonClicked.
			return ocx.SetProgressItemBtn(sBItemID, minProgressValue, maxProgressValue, startProgressValue, progressText, buttonText);
		}

		#endregion
		#region ActiveX Event Routing

		/// <summary>
		/// Created together with the cookie in CreateSink and tied to this instance's events.
		/// </summary>
		private AxEcStatusBarEventMulticaster eventMulticaster;
		private AxHost.ConnectionPointCookie cookie;
		/// <summary>
		/// Exceptions are swallowed, so if the connection fails the mouse and button events are
		/// never raised.
		/// </summary>
		protected override void CreateSink()
		{
			try
			{
				eventMulticaster = new AxEcStatusBarEventMulticaster( this );
				cookie = new AxHost.ConnectionPointCookie( this.ocx, eventMulticaster , typeof( ObriMex._DEcStatusBarEvents ) );
			}
			catch(System.Exception)
			{
			}
		}

		/// <summary>
		/// If CreateSink failed, cookie is null and the exception from Disconnect is swallowed.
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
		/// A failed cast leaves ocx null, and all methods then throw.
		/// </summary>
		protected override void AttachInterfaces()
		{
			try
			{
				ocx = (ObriMex._DEcStatusBar) this.GetOcx();
			}
			catch(System.Exception)
			{
			}
		}

		/// <summary>
		/// The null check skips the call when no handler is attached.
		/// </summary>
		internal void RaiseOnSBItemLButtonDblClk(object sender, _DEcStatusBarEvents_SBItemLButtonDblClkEvent e)
		{
			if ( SBItemLButtonDblClk != null )
				SBItemLButtonDblClk(sender, e);
		}

		internal void RaiseOnSBItemLButtonDown(object sender, _DEcStatusBarEvents_SBItemLButtonDownEvent e)
		{
			if ( SBItemLButtonDown != null )
				SBItemLButtonDown(sender, e);
		}

		internal void RaiseOnSBItemLButtonUp(object sender, _DEcStatusBarEvents_SBItemLButtonUpEvent e)
		{
			if ( SBItemLButtonUp != null )
				SBItemLButtonUp(sender, e);
		}

		internal void RaiseOnSBItemRButtonDown(object sender, _DEcStatusBarEvents_SBItemRButtonDownEvent e)
		{
			if ( SBItemRButtonDown != null )
				SBItemRButtonDown(sender, e);
		}

		internal void RaiseOnSBItemRButtonUp(object sender, _DEcStatusBarEvents_SBItemRButtonUpEvent e)
		{
			if ( SBItemRButtonUp != null )
				SBItemRButtonUp(sender, e);
		}

		internal void RaiseOnSBButtonClicked(object sender, _DEcStatusBarEvents_SBButtonClickedEvent e)
		{
			if ( SBButtonClicked != null )
				SBButtonClicked(sender, e);
		}
		#endregion
	}
}
