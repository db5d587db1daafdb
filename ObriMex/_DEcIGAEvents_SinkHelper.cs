/*
 * Receives the _DEcIGAEvents callbacks and hands each one to whatever delegate outside code has
 * stored in the matching public field. Every interface method follows the same path: it checks its
 * own field and, if a delegate is present, calls it with the same arguments in the same order;
 * otherwise it returns at once. No method reads another method's field. Ref parameters are passed
 * straight through, so any value a handler writes goes back to the caller. If no handler is set,
 * the caller gets back exactly what it passed in.
 */
using System;
using System.Runtime.InteropServices;

namespace ObriMex
{
	/// <summary>
	/// FHidden marks the type as hidden in type library browsing, and ClassInterfaceType.None means
	/// COM sees only the implemented _DEcIGAEvents interface, not an automatic class interface
	/// built from these public members.
	/// </summary>
	[TypeLibType(TypeLibTypeFlags.FHidden)]
	[ClassInterface(ClassInterfaceType.None)]
	public sealed class _DEcIGAEvents_SinkHelper : _DEcIGAEvents
	{
		/// <summary>
		/// Each field backs exactly one interface method below. Assigning a field replaces the
		/// previous handler. A combined multicast delegate runs all its targets in order, and for
		/// ref parameters each target sees the value the previous one wrote.
		/// </summary>
		public _DEcIGAEvents_IGAActionEventHandler m_IGAActionDelegate;
		public _DEcIGAEvents_IGAMouseMoveEventHandler m_IGAMouseMoveDelegate;
		public _DEcIGAEvents_IGALayerModifiedEventHandler m_IGALayerModifiedDelegate;
		public _DEcIGAEvents_IGAActionMessageEventHandler m_IGAActionMessageDelegate;
		public _DEcIGAEvents_IGADlgActionEventHandler m_IGADlgActionDelegate;
		public _DEcIGAEvents_IGAUndoNumChangedEventHandler m_IGAUndoNumChangedDelegate;
		public _DEcIGAEvents_IGASelectedNTTChangedEventHandler m_IGASelectedNTTChangedDelegate;
		public _DEcIGAEvents_IGACopiedNTTChangedEventHandler m_IGACopiedNTTChangedDelegate;
		public _DEcIGAEvents_IGAActive3DViewEventHandler m_IGAActive3DViewDelegate;
		public _DEcIGAEvents_IGAEndZoomEventHandler m_IGAEndZoomDelegate;
		public _DEcIGAEvents_IGAWorkStatusChangedEventHandler m_IGAWorkStatusChangedDelegate;
		public _DEcIGAEvents_IGAEndMeasureEventHandler m_IGAEndMeasureDelegate;
		public _DEcIGAEvents_IGAFillDefGridValuesEventHandler m_IGAFillDefGridValuesDelegate;
		public _DEcIGAEvents_IGAFillDefOSnapValuesEventHandler m_IGAFillDefOSnapValuesDelegate;
		public _DEcIGAEvents_IGAAskOpenProjectEventHandler m_IGAAskOpenProjectDelegate;
		public _DEcIGAEvents_IGADeleteTempProjectEventHandler m_IGADeleteTempProjectDelegate;
		public _DEcIGAEvents_IGAActiveFloorChangedEventHandler m_IGAActiveFloorChangedDelegate;
		public _DEcIGAEvents_IGASelectedNTTDeletedEventHandler m_IGASelectedNTTDeletedDelegate;
		public _DEcIGAEvents_IGANumNTTFloorChangedEventHandler m_IGANumNTTFloorChangedDelegate;
		public _DEcIGAEvents_IGAPluginEventEventHandler m_IGAPluginEventDelegate;
		public _DEcIGAEvents_IGAViewClickOverNTTEventHandler m_IGAViewClickOverNTTDelegate;
		public _DEcIGAEvents_IGAGetNextUnitEventHandler m_IGAGetNextUnitDelegate;
		public _DEcIGAEvents_IGAGetUnitFormatEventHandler m_IGAGetUnitFormatDelegate;
		public _DEcIGAEvents_IGAUnitsChangedEventHandler m_IGAUnitsChangedDelegate;
		public _DEcIGAEvents_IGAViewCanSelectNTTEventHandler m_IGAViewCanSelectNTTDelegate;
		public _DEcIGAEvents_IGAViewEndSelectNTTEventHandler m_IGAViewEndSelectNTTDelegate;
		public _DEcIGAEvents_IGAViewClearSelectedNTTEventHandler m_IGAViewClearSelectedNTTDelegate;
		public _DEcIGAEvents_IGAViewStartSelectNTTEventHandler m_IGAViewStartSelectNTTDelegate;
		public _DEcIGAEvents_IGACanStartMultipleSelEventHandler m_IGACanStartMultipleSelDelegate;
		public _DEcIGAEvents_IGAGetAppPathEventHandler m_IGAGetAppPathDelegate;
		public _DEcIGAEvents_IGASaveUserConfigEventHandler m_IGASaveUserConfigDelegate;
		public _DEcIGAEvents_IGAReadUserConfigEventHandler m_IGAReadUserConfigDelegate;
		public _DEcIGAEvents_IGAActionMessageExEventHandler m_IGAActionMessageExDelegate;
		public _DEcIGAEvents_IGAGetLastCmdDataEventHandler m_IGAGetLastCmdDataDelegate;
		public _DEcIGAEvents_IGAExecLastCmdDataEventHandler m_IGAExecLastCmdDataDelegate;
		public _DEcIGAEvents_IGAGetLayerGroupTypeIDEventHandler m_IGAGetLayerGroupTypeIDDelegate;
		public _DEcIGAEvents_IGACanShowLayerEventHandler m_IGACanShowLayerDelegate;
		public _DEcIGAEvents_IGACanShowObjGroupEventHandler m_IGACanShowObjGroupDelegate;
		public _DEcIGAEvents_IGADBCViewerActivatedEventHandler m_IGADBCViewerActivatedDelegate;
		public _DEcIGAEvents_IGAOpenHelpMessageEventHandler m_IGAOpenHelpMessageDelegate;
		public _DEcIGAEvents_IGACanSelectModifyBarEventHandler m_IGACanSelectModifyBarDelegate;
		public _DEcIGAEvents_IGAViewZCoordsMultiplierChangedEventHandler m_IGAViewZCoordsMultiplierChangedDelegate;
		public _DEcIGAEvents_IGALayerActionEventHandler m_IGALayerActionDelegate;
		/// <summary>
		/// Holds an integer that starts at zero; nothing in this class reads or changes it after
		/// construction, so its value is managed by whoever holds the instance.
		/// </summary>
		public int m_dwCookie;

		//---------------------------------------
		internal _DEcIGAEvents_SinkHelper() {
			// Being internal, only code in the same assembly can create a sink. All handlers start
			// empty, so every callback is a no-op until a field is assigned.
			m_dwCookie = 0;
			m_IGAActionDelegate = null;
			m_IGAMouseMoveDelegate = null;
			m_IGALayerModifiedDelegate = null;
			m_IGAActionMessageDelegate = null;
			m_IGADlgActionDelegate = null;
			m_IGAUndoNumChangedDelegate = null;
			m_IGASelectedNTTChangedDelegate = null;
			m_IGACopiedNTTChangedDelegate = null;
			m_IGAActive3DViewDelegate = null;
			m_IGAEndZoomDelegate = null;
			m_IGAWorkStatusChangedDelegate = null;
			m_IGAEndMeasureDelegate = null;
			m_IGAFillDefGridValuesDelegate = null;
			m_IGAFillDefOSnapValuesDelegate = null;
			m_IGAAskOpenProjectDelegate = null;
			m_IGADeleteTempProjectDelegate = null;
			m_IGAActiveFloorChangedDelegate = null;
			m_IGASelectedNTTDeletedDelegate = null;
			m_IGANumNTTFloorChangedDelegate = null;
			m_IGAPluginEventDelegate = null;
			m_IGAViewClickOverNTTDelegate = null;
			m_IGAGetNextUnitDelegate = null;
			m_IGAGetUnitFormatDelegate = null;
			m_IGAUnitsChangedDelegate = null;
			m_IGAViewCanSelectNTTDelegate = null;
			m_IGAViewEndSelectNTTDelegate = null;
			m_IGAViewClearSelectedNTTDelegate = null;
			m_IGAViewStartSelectNTTDelegate = null;
			m_IGACanStartMultipleSelDelegate = null;
			m_IGAGetAppPathDelegate = null;
			m_IGASaveUserConfigDelegate = null;
			m_IGAReadUserConfigDelegate = null;
			m_IGAActionMessageExDelegate = null;
			m_IGAGetLastCmdDataDelegate = null;
			m_IGAExecLastCmdDataDelegate = null;
			m_IGAGetLayerGroupTypeIDDelegate = null;
			m_IGACanShowLayerDelegate = null;
			m_IGACanShowObjGroupDelegate = null;
			m_IGADBCViewerActivatedDelegate = null;
			m_IGAOpenHelpMessageDelegate = null;
			m_IGACanSelectModifyBarDelegate = null;
			m_IGAViewZCoordsMultiplierChangedDelegate = null;
			m_IGALayerActionDelegate = null;
		}

		//---------------------------------------
		public void IGAAction(enumIGAAction action, enumIGAStatus status, int data) {
			// Forwards the action, its status and its integer data unchanged. With no handler the
			// call is silently dropped, so callers get no sign that nobody listened.
			if (m_IGAActionDelegate != null) {
				m_IGAActionDelegate(action, status, data);
			}
		}

		//---------------------------------------
		public void IGAMouseMove(double X, double Y, double Z) {
			// The three coordinates are forwarded as doubles without rounding or validation, so
			// NaN or infinity reach the handler as-is.
			if (m_IGAMouseMoveDelegate != null) {
				m_IGAMouseMoveDelegate(X, Y, Z);
			}
		}

		//---------------------------------------
		public void IGALayerModified(int idAfterChange) {
			if (m_IGALayerModifiedDelegate != null) {
				m_IGALayerModifiedDelegate(idAfterChange);
			}
		}

		//---------------------------------------
		public void IGAActionMessage(string tMessage) {
			// The message string is passed by value; a null string is forwarded as null, not
			// replaced with an empty string.
			if (m_IGAActionMessageDelegate != null) {
				m_IGAActionMessageDelegate(tMessage);
			}
		}

		//---------------------------------------
		public void IGADlgAction(enumIGADlgAction cDlgAction) {
			if (m_IGADlgActionDelegate != null) {
				m_IGADlgActionDelegate(cDlgAction);
			}
		}

		//---------------------------------------
		public void IGAUndoNumChanged(int NumUndo) {
			if (m_IGAUndoNumChangedDelegate != null) {
				m_IGAUndoNumChangedDelegate(NumUndo);
			}
		}

		//---------------------------------------
		public void IGASelectedNTTChanged(int IDNTT) {
			if (m_IGASelectedNTTChangedDelegate != null) {
				m_IGASelectedNTTChangedDelegate(IDNTT);
			}
		}

		//---------------------------------------
		public void IGACopiedNTTChanged(int IDNTT) {
			if (m_IGACopiedNTTChangedDelegate != null) {
				m_IGACopiedNTTChangedDelegate(IDNTT);
			}
		}

		//---------------------------------------
		public void IGAActive3DView(enumIGAView cView) {
			if (m_IGAActive3DViewDelegate != null) {
				m_IGAActive3DViewDelegate(cView);
			}
		}

		//---------------------------------------
		public void IGAEndZoom() {
			// Takes no arguments, so the handler learns only that the event happened.
			if (m_IGAEndZoomDelegate != null) {
				m_IGAEndZoomDelegate();
			}
		}

		//---------------------------------------
		public void IGAWorkStatusChanged(int WorkStatus) {
			if (m_IGAWorkStatusChangedDelegate != null) {
				m_IGAWorkStatusChangedDelegate(WorkStatus);
			}
		}

		//---------------------------------------
		public void IGAEndMeasure(enumIGAAction cCommandMeasureTerminated, double Length) {
			if (m_IGAEndMeasureDelegate != null) {
				m_IGAEndMeasureDelegate(cCommandMeasureTerminated, Length);
			}
		}

		//---------------------------------------
		public void IGAFillDefGridValues(ref double Grid) {
			// Grid is an in-out value: if the caller passes 1.0 and the handler sets it to 0.5,
			// the caller reads 0.5 afterwards; with no handler it still reads 1.0.
			if (m_IGAFillDefGridValuesDelegate != null) {
				m_IGAFillDefGridValuesDelegate(ref Grid);
			}
		}

		//---------------------------------------
		public void IGAFillDefOSnapValues(ref int OSnap, ref int OSnap2) {
			// Both snap values go through by reference, so a handler may change either, both or
			// neither, and unchanged values return as they came in.
			if (m_IGAFillDefOSnapValuesDelegate != null) {
				m_IGAFillDefOSnapValuesDelegate(ref OSnap, ref OSnap2);
			}
		}

		//---------------------------------------
		public void IGAAskOpenProject(ref string FileSource, string UTFSourceFile) {
			// Only FileSource can be changed by the handler. UTFSourceFile is passed by value, so
			// changes to it are not seen by the caller.
			if (m_IGAAskOpenProjectDelegate != null) {
				m_IGAAskOpenProjectDelegate(ref FileSource, UTFSourceFile);
			}
		}

		//---------------------------------------
		public void IGADeleteTempProject(string TempProject) {
			// The path string is forwarded untouched; whether anything is deleted depends entirely
			// on the handler.
			if (m_IGADeleteTempProjectDelegate != null) {
				m_IGADeleteTempProjectDelegate(TempProject);
			}
		}

		//---------------------------------------
		public void IGAActiveFloorChanged(int IDFloorNTT) {
			if (m_IGAActiveFloorChangedDelegate != null) {
				m_IGAActiveFloorChangedDelegate(IDFloorNTT);
			}
		}

		//---------------------------------------
		public void IGASelectedNTTDeleted() {
			if (m_IGASelectedNTTDeletedDelegate != null) {
				m_IGASelectedNTTDeletedDelegate();
			}
		}

		//---------------------------------------
		public void IGANumNTTFloorChanged() {
			if (m_IGANumNTTFloorChangedDelegate != null) {
				m_IGANumNTTFloorChangedDelegate();
			}
		}

		//---------------------------------------
		public void IGAPluginEvent(int EventNumber, int EventParam, ref object vArray, ref object vVariant, object FromParentFrame, ref int Hr) {
			// The most general callback: two integers and FromParentFrame go in by value, while
			// vArray, vVariant and Hr are in-out. A handler that sets Hr passes its result code
			// back through the same reference; without one, Hr keeps the caller's value.
			if (m_IGAPluginEventDelegate != null) {
				m_IGAPluginEventDelegate(EventNumber, EventParam, ref vArray, ref vVariant, FromParentFrame, ref Hr);
			}
		}

		//---------------------------------------
		public void IGAViewClickOverNTT(int ViewID, string bstrLayerName, int LayerID, int IDNTT, int TypeNTT, ref int FuncResult) {
			// FuncResult is the only output. For example, if the caller starts it at 0 and the
			// handler writes 1, the caller sees 1; without a handler it still sees 0.
			if (m_IGAViewClickOverNTTDelegate != null) {
				m_IGAViewClickOverNTTDelegate(ViewID, bstrLayerName, LayerID, IDNTT, TypeNTT, ref FuncResult);
			}
		}

		//---------------------------------------
		public void IGAGetNextUnit(string sIn, ref string sOut) {
			// sIn is read-only input and sOut is the reply slot. If no handler is set, sOut keeps
			// whatever string, including null, the caller supplied.
			if (m_IGAGetNextUnitDelegate != null) {
				m_IGAGetNextUnitDelegate(sIn, ref sOut);
			}
		}

		//---------------------------------------
		public void IGAGetUnitFormat(string UnitName, ref string UnitFormat) {
			// Same in-out pattern as IGAGetNextUnit: UnitFormat is returned unchanged when nothing
			// is listening.
			if (m_IGAGetUnitFormatDelegate != null) {
				m_IGAGetUnitFormatDelegate(UnitName, ref UnitFormat);
			}
		}

		//---------------------------------------
		public void IGAUnitsChanged(string UnitName) {
			if (m_IGAUnitsChangedDelegate != null) {
				m_IGAUnitsChangedDelegate(UnitName);
			}
		}

		//---------------------------------------
		public void IGAViewCanSelectNTT(int ViewID, string bstrLayerName, int LayerID, int IDNTT, int TypeNTT, ref int FuncResult) {
			// Uses the same argument layout as IGAViewClickOverNTT, so one handler body can serve
			// both if the delegate types match; FuncResult again carries the answer back.
			if (m_IGAViewCanSelectNTTDelegate != null) {
				m_IGAViewCanSelectNTTDelegate(ViewID, bstrLayerName, LayerID, IDNTT, TypeNTT, ref FuncResult);
			}
		}

		//---------------------------------------
		public void IGAViewEndSelectNTT(int ViewID) {
			if (m_IGAViewEndSelectNTTDelegate != null) {
				m_IGAViewEndSelectNTTDelegate(ViewID);
			}
		}

		//---------------------------------------
		public void IGAViewClearSelectedNTT() {
			if (m_IGAViewClearSelectedNTTDelegate != null) {
				m_IGAViewClearSelectedNTTDelegate();
			}
		}

		//---------------------------------------
		public void IGAViewStartSelectNTT() {
			if (m_IGAViewStartSelectNTTDelegate != null) {
				m_IGAViewStartSelectNTTDelegate();
			}
		}

		//---------------------------------------
		public void IGACanStartMultipleSel(ref int FuncResult) {
			// The answer is returned only through FuncResult, so the caller's starting value acts
			// as the default when no handler is set.
			if (m_IGACanStartMultipleSelDelegate != null) {
				m_IGACanStartMultipleSelDelegate(ref FuncResult);
			}
		}

		//---------------------------------------
		public void IGAGetAppPath(enumAPPPath FolderName, ref string ppPath) {
			// FolderName selects which path is asked for, and ppPath carries the handler's answer
			// back by reference.
			if (m_IGAGetAppPathDelegate != null) {
				m_IGAGetAppPathDelegate(FolderName, ref ppPath);
			}
		}

		//---------------------------------------
		public void IGASaveUserConfig(ref string KeyName, ref string ValueName, ref string Value, ref enumIGARetVal RetValue) {
			// All four parameters are by reference, so a handler may even rewrite the key and
			// value names. RetValue is how success or failure is reported; if no handler is set,
			// the caller's initial RetValue comes back.
			if (m_IGASaveUserConfigDelegate != null) {
				m_IGASaveUserConfigDelegate(ref KeyName, ref ValueName, ref Value, ref RetValue);
			}
		}

		//---------------------------------------
		public void IGAReadUserConfig(ref string KeyName, ref string ValueName, ref string Value) {
			// Unlike the save callback, there is no return-status parameter. The caller can detect
			// a missing or failed read only by whether Value changed.
			if (m_IGAReadUserConfigDelegate != null) {
				m_IGAReadUserConfigDelegate(ref KeyName, ref ValueName, ref Value);
			}
		}

		//---------------------------------------
		public void IGAActionMessageEx(string tMessage, int Type, int Data) {
			// Extends IGAActionMessage with two integers that are forwarded unchanged alongside
			// the text.
			if (m_IGAActionMessageExDelegate != null) {
				m_IGAActionMessageExDelegate(tMessage, Type, Data);
			}
		}

		//---------------------------------------
		public void IGAGetLastCmdData(ref int LastIDTypeNTT, ref int LastStatus, ref string LastPluginName) {
			// All three outputs are filled only by the handler. With none, each keeps the caller's
			// value, including a null LastPluginName.
			if (m_IGAGetLastCmdDataDelegate != null) {
				m_IGAGetLastCmdDataDelegate(ref LastIDTypeNTT, ref LastStatus, ref LastPluginName);
			}
		}

		//---------------------------------------
		public void IGAExecLastCmdData(int LastIDTypeNTT, int Operation) {
			// Both integers go in by value, so nothing is reported back to the caller.
			if (m_IGAExecLastCmdDataDelegate != null) {
				m_IGAExecLastCmdDataDelegate(LastIDTypeNTT, Operation);
			}
		}

		//---------------------------------------
		public void IGAGetLayerGroupTypeID(int LayerID, int GroupIndex, ref int TypeID) {
			// LayerID and GroupIndex are inputs and TypeID is the single output, left unchanged
			// when no handler is set.
			if (m_IGAGetLayerGroupTypeIDDelegate != null) {
				m_IGAGetLayerGroupTypeIDDelegate(LayerID, GroupIndex, ref TypeID);
			}
		}

		//---------------------------------------
		public void IGACanShowLayer(int LayerID, ref int FuncResult) {
			// Follows the FuncResult convention of the other "Can" callbacks: the caller's initial
			// value is the default answer.
			if (m_IGACanShowLayerDelegate != null) {
				m_IGACanShowLayerDelegate(LayerID, ref FuncResult);
			}
		}

		//---------------------------------------
		public void IGACanShowObjGroup(int ObjID, ref int FuncResult) {
			// Same pattern as IGACanShowLayer, but keyed by ObjID instead of a layer ID.
			if (m_IGACanShowObjGroupDelegate != null) {
				m_IGACanShowObjGroupDelegate(ObjID, ref FuncResult);
			}
		}

		//---------------------------------------
		public void IGADBCViewerActivated(int ViewerID) {
			if (m_IGADBCViewerActivatedDelegate != null) {
				m_IGADBCViewerActivatedDelegate(ViewerID);
			}
		}

		//---------------------------------------
		public void IGAOpenHelpMessage(string sMsg) {
			if (m_IGAOpenHelpMessageDelegate != null) {
				m_IGAOpenHelpMessageDelegate(sMsg);
			}
		}

		//---------------------------------------
		public void IGACanSelectModifyBar(ref int FuncResult) {
			// Takes no input beyond FuncResult, so the handler must decide from its own state.
			if (m_IGACanSelectModifyBarDelegate != null) {
				m_IGACanSelectModifyBarDelegate(ref FuncResult);
			}
		}

		//---------------------------------------
		public void IGAViewZCoordsMultiplierChanged(double ZCoordsMultiplier) {
			// The multiplier is forwarded as a double with no range check, so zero or negative
			// values reach the handler unchanged.
			if (m_IGAViewZCoordsMultiplierChangedDelegate != null) {
				m_IGAViewZCoordsMultiplierChangedDelegate(ZCoordsMultiplier);
			}
		}

		//---------------------------------------
		public void IGALayerAction(enumIGALayerAction LayerAction, ref string sLayerName, ref int LayerID) {
			if (m_IGALayerActionDelegate != null) {
				// LayerAction is input only, while sLayerName and LayerID are in-out, so a handler
				// may rename the layer or change its ID and the caller sees the new values.
				m_IGALayerActionDelegate(LayerAction, ref sLayerName, ref LayerID);
			}
		}
	}
}
