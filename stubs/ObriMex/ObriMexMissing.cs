// Stand-in for the part of the CAD control's type library (ObriMex) that the interop files use and
// do not hold: the coclass interfaces, the event interfaces, the object interfaces and the enums the
// program names. The control itself is not available here (no COM), see AxHost.cs in stubs/AxObriMex.
namespace ObriMex
{
    using System.Runtime.InteropServices;

    [ComImport, Guid("7FE0FF23-2A62-4834-8DCF-9135B8F61911"), CoClass(typeof(EcIGAClass))]
    public interface EcIGA : _DEcIGA, _DEcIGAEvents_Event { }
    public interface EcCmdBar : _DEcCmdBar, _DEcCmdBarEvents_Event { }
    public interface EcFloorsCmb : _DEcFloorsCmb, _DEcFloorsCmbEvents_Event { }
    public interface EcLayersCmb : _DEcLayersCmb, _DEcLayersCmbEvents_Event { }
    public interface EcColorsCmb : _DEcColorsCmb, _DEcColorsCmbEvents_Event { }
    public interface EcLTypesCmb : _DEcLTypesCmb, _DEcLTypesCmbEvents_Event { }
    public interface EcLDimsCmb : _DEcLDimsCmb, _DEcLDimsCmbEvents_Event { }
    public interface EcStatusBar : _DEcStatusBar, _DEcStatusBarEvents_Event { }
    public interface IGADbcad : IIGADbcad { }

    // The event providers expose add_/remove_ methods, so these carry no members.
    public interface _DEcIGAEvents_Event { }
    public interface _DEcCmdBarEvents_Event { }
    public interface _DEcFloorsCmbEvents_Event { }
    public interface _DEcLayersCmbEvents_Event { }
    public interface _DEcColorsCmbEvents_Event { }
    public interface _DEcLTypesCmbEvents_Event { }
    public interface _DEcLDimsCmbEvents_Event { }
    public interface _DEcStatusBarEvents_Event { }

    public interface IGAFloor { }
    public interface IGALayer { }
    public interface IGAObjectGroup { }
    public interface IGAFont { }

    public interface IGAColor
    {
        string ColorDescr { get; set; }
        int ColorNum { get; set; }
        int ColorRGBValue { get; set; }
    }

    public enum IGAColorNumber
    {
        IGA_Giallo = 15,
        IGA_Verde_acqua = 16,
        IGA_Arancio = 17,
    }

    public enum enumIGAFloorView
    {
        IGA_FloorViewTuttiEsistenti = 0,
        IGA_FloorViewTuttiInvisibili = 1,
        IGA_FloorViewTuttiVisibili = 2,
    }

    public enum enumIGAWorkStatus
    {
        IGA_NO_WORK = 0,
        IGA_NORMAL_VIEW = 1,
    }

    public enum enumIGAObjLinkType
    {
        IGA_Obj_Link_StandAlone = 0,
        IGA_Obj_Link_Component = 1,
        IGA_Obj_Link_Zone_Component = 2,
        IGA_Obj_Link_USP_Component = 3,
    }
}
