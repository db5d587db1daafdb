namespace ObriMex {
    
    
    /// <summary>
    /// Classe che rappresenta l\'interfaccia IIGADbcad
    /// </summary>
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    [System.Runtime.InteropServices.GuidAttribute("FC0E5096-C13A-4564-AA01-29E2C56706D0")]
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
    public interface IIGADbcad {
        
        /// <summary>
        /// devdisplay method
        /// </summary>
        /// <param name="fname">fname parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        void devdisplay([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string fname);
        
        /// <summary>
        /// devgrgetversion method
        /// </summary>
        /// <param name="FileID">FileID parameter</param>
        /// <returns>devgrgetversion method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        string devgrgetversion(int FileID);
        
        /// <summary>
        /// devgetpoint method
        /// </summary>
        /// <param name="Prompt">Prompt parameter</param>
        /// <param name="ValX">ValX parameter</param>
        /// <param name="ValY">ValY parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(3)]
        void devgetpoint([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Prompt, ref double ValX, ref double ValY);
        
        /// <summary>
        /// devstarted method
        /// </summary>
        /// <returns>devstarted method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        bool devstarted();
        
        /// <summary>
        /// devstart method
        /// </summary>
        /// <returns>devstart method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        int devstart();
        
        /// <summary>
        /// devend method
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        void devend();
        
        /// <summary>
        /// devdisplayxy method
        /// </summary>
        /// <param name="Width">Width parameter</param>
        /// <param name="Height">Height parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(7)]
        void devdisplayxy(int Width, int Height);

        /// <summary>
        /// devcalibrate method
        /// </summary>
        /// <param name="PX1">PX1 parameter</param>
        /// <param name="PY1">PY1 parameter</param>
        /// <param name="RX1">RX1 parameter</param>
        /// <param name="RY1">RY1 parameter</param>
        /// <param name="PX2">PX2 parameter</param>
        /// <param name="PY2">PY2 parameter</param>
        /// <param name="RX2">RX2 parameter</param>
        /// <param name="RY2">RY2 parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(8)]
        void devcalibrate(double PX1, double PY1, double RX1, double RY1, double PX2, double PY2, double RX2, double RY2);
        
        /// <summary>
        /// devgrdisplay method
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(9)]
        void devgrdisplay();
        
        /// <summary>
        /// devregen method
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(10)]
        void devregen();
        
        /// <summary>
        /// devregenw method
        /// </summary>
        /// <param name="RX1">RX1 parameter</param>
        /// <param name="RY1">RY1 parameter</param>
        /// <param name="RX2">RX2 parameter</param>
        /// <param name="RY2">RY2 parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(11)]
        void devregenw(double RX1, double RY1, double RX2, double RY2);
        
        /// <summary>
        /// devzoom method
        /// </summary>
        /// <param name="ZoomMode">ZoomMode parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(12)]
        void devzoom(int ZoomMode);
        
        /// <summary>
        /// devzoomw method
        /// </summary>
        /// <param name="RX1">RX1 parameter</param>
        /// <param name="RY1">RY1 parameter</param>
        /// <param name="RX2">RX2 parameter</param>
        /// <param name="RY2">RY2 parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(13)]
        void devzoomw(double RX1, double RY1, double RX2, double RY2);
        
        /// <summary>
        /// devbalance method
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(14)]
        void devbalance();
        
        /// <summary>
        /// devftor method
        /// </summary>
        /// <param name="PX1">PX1 parameter</param>
        /// <param name="PY1">PY1 parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(15)]
        void devftor(ref double PX1, ref double PY1);
        
        /// <summary>
        /// devrtof method
        /// </summary>
        /// <param name="RX1">RX1 parameter</param>
        /// <param name="RY1">RY1 parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(16)]
        void devrtof(ref double RX1, ref double RY1);
        
        /// <summary>
        /// devgetwindow method
        /// </summary>
        /// <param name="WinID">WinID parameter</param>
        /// <param name="Request">Request parameter</param>
        /// <returns>devgetwindow method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(17)]
        int devgetwindow(int WinID, int Request);
        
        /// <summary>
        /// devlastkey method
        /// </summary>
        /// <returns>devlastkey method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(18)]
        int devlastkey();
        
        /// <summary>
        /// devdraw method
        /// </summary>
        /// <param name="FileName">FileName parameter</param>
        /// <param name="RX1">RX1 parameter</param>
        /// <param name="RY1">RY1 parameter</param>
        /// <param name="RX2">RX2 parameter</param>
        /// <param name="RY2">RY2 parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(19)]
        void devdraw([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName, double RX1, double RY1, double RX2, double RY2);
        
        /// <summary>
        /// devgrclear method
        /// </summary>
        /// <param name="ClearMode">ClearMode parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(20)]
        void devgrclear(int ClearMode);
        
        /// <summary>
        /// devcolor method
        /// </summary>
        /// <param name="RX1">RX1 parameter</param>
        /// <param name="RY1">RY1 parameter</param>
        /// <returns>devcolor method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(21)]
        int devcolor(double RX1, double RY1);
        
        /// <summary>
        /// devsetdevice method
        /// </summary>
        /// <param name="DevSet">DevSet parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(22)]
        void devsetdevice(int DevSet);
        
        /// <summary>
        /// devsetcoord method
        /// </summary>
        /// <param name="CoordFlag">CoordFlag parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(23)]
        void devsetcoord(int CoordFlag);
        
        /// <summary>
        /// devsetfont method
        /// </summary>
        /// <param name="FontName">FontName parameter</param>
        /// <param name="FontHeight">FontHeight parameter</param>
        /// <param name="FontWidth">FontWidth parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(24)]
        void devsetfont([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FontName, int FontHeight, int FontWidth);
        
        /// <summary>
        /// devsetregen method
        /// </summary>
        /// <param name="RegenFlag">RegenFlag parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(25)]
        void devsetregen(int RegenFlag);
        
        /// <summary>
        /// deveject method
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(26)]
        void deveject();
        
        /// <summary>
        /// devsay method
        /// </summary>
        /// <param name="Row">Row parameter</param>
        /// <param name="Col">Col parameter</param>
        /// <param name="Text">Text parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(27)]
        void devsay(int Row, int Col, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Text);
        
        /// <summary>
        /// devbox method
        /// </summary>
        /// <param name="Top">Top parameter</param>
        /// <param name="Left">Left parameter</param>
        /// <param name="Bottom">Bottom parameter</param>
        /// <param name="Right">Right parameter</param>
        /// <param name="LineType">LineType parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(28)]
        void devbox(int Top, int Left, int Bottom, int Right, int LineType);
        
        /// <summary>
        /// devtoprint method
        /// </summary>
        /// <param name="Upper">Upper parameter</param>
        /// <param name="Left">Left parameter</param>
        /// <param name="Bottom">Bottom parameter</param>
        /// <param name="Right">Right parameter</param>
        /// <param name="RX1">RX1 parameter</param>
        /// <param name="RY1">RY1 parameter</param>
        /// <param name="RX2">RX2 parameter</param>
        /// <param name="RY2">RY2 parameter</param>
        /// <param name="ReCalc">ReCalc parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(29)]
        void devtoprint(int Upper, int Left, int Bottom, int Right, double RX1, double RY1, double RX2, double RY2, int ReCalc);
        
        /// <summary>
        /// devrow method
        /// </summary>
        /// <returns>devrow method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(30)]
        int devrow();
        
        /// <summary>
        /// devcol method
        /// </summary>
        /// <returns>devcol method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(31)]
        int devcol();
        
        /// <summary>
        /// devuse method
        /// </summary>
        /// <param name="dbName">dbName parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(32)]
        void devuse([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string dbName);
        
        /// <summary>
        /// devcloseall method
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(33)]
        void devcloseall();
        
        /// <summary>
        /// devselect method
        /// </summary>
        /// <param name="dbArea">dbArea parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(34)]
        void devselect(int dbArea);
        
        /// <summary>
        /// devgrdisplayid method
        /// </summary>
        /// <param name="Id">Id parameter</param>
        /// <param name="Color">Color parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(35)]
        void devgrdisplayid([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Id, int Color);
        
        /// <summary>
        /// devfound method
        /// </summary>
        /// <returns>devfound method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(36)]
        int devfound();
        
        /// <summary>
        /// devgrseek method
        /// </summary>
        /// <param name="RX1">RX1 parameter</param>
        /// <param name="RY1">RY1 parameter</param>
        /// <param name="StartRec">StartRec parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(37)]
        void devgrseek(double RX1, double RY1, int StartRec);
        
        /// <summary>
        /// devrecno method
        /// </summary>
        /// <returns>devrecno method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(38)]
        int devrecno();
        
        /// <summary>
        /// devsetaperture method
        /// </summary>
        /// <param name="Aperture">Aperture parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(39)]
        void devsetaperture(int Aperture);
        
        /// <summary>
        /// devsetgrseekall method
        /// </summary>
        /// <param name="GrSeekFlag">GrSeekFlag parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(40)]
        void devsetgrseekall(int GrSeekFlag);
        
        /// <summary>
        /// devgetid method
        /// </summary>
        /// <returns>devgetid method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(41)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string devgetid();
        
        /// <summary>
        /// devgrappend method
        /// </summary>
        /// <param name="FileName">FileName parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(42)]
        void devgrappend([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName);
        
        /// <summary>
        /// devgrcopyto method
        /// </summary>
        /// <param name="FileName">FileName parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(43)]
        void devgrcopyto([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName);
        
        /// <summary>
        /// devgrcreate method
        /// </summary>
        /// <param name="dbName">dbName parameter</param>
        /// <param name="TextLen">TextLen parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(44)]
        void devgrcreate([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string dbName, int TextLen);
        
        /// <summary>
        /// devgrcmdlayeron method
        /// </summary>
        /// <param name="LayerName">LayerName parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(45)]
        void devgrcmdlayeron([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string LayerName);
        
        /// <summary>
        /// devgrcmdlayeroff method
        /// </summary>
        /// <param name="LayerName">LayerName parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(46)]
        void devgrcmdlayeroff([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string LayerName);
        
        /// <summary>
        /// devgrcmdlayerdef method
        /// </summary>
        /// <param name="LayerName">LayerName parameter</param>
        /// <param name="eColor">eColor parameter</param>
        /// <param name="eLine">eLine parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(47)]
        void devgrcmdlayerdef([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string LayerName, int eColor, int eLine);
        
        /// <summary>
        /// devgrcmdlayerset method
        /// </summary>
        /// <param name="LayerName">LayerName parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(48)]
        void devgrcmdlayerset([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string LayerName);
        
        /// <summary>
        /// devgrcmdecolorset method
        /// </summary>
        /// <param name="eColor">eColor parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(49)]
        void devgrcmdecolorset(int eColor);
        
        /// <summary>
        /// devgrcmdelineset method
        /// </summary>
        /// <param name="eLine">eLine parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(50)]
        void devgrcmdelineset(int eLine);
        
        /// <summary>
        /// devgrcmdpoint method
        /// </summary>
        /// <param name="Id">Id parameter</param>
        /// <param name="RX1">RX1 parameter</param>
        /// <param name="RY1">RY1 parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(51)]
        void devgrcmdpoint([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Id, double RX1, double RY1);
        
        /// <summary>
        /// devgrcmdline method
        /// </summary>
        /// <param name="Id">Id parameter</param>
        /// <param name="RX1">RX1 parameter</param>
        /// <param name="RY1">RY1 parameter</param>
        /// <param name="RX2">RX2 parameter</param>
        /// <param name="RY2">RY2 parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(52)]
        void devgrcmdline([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Id, double RX1, double RY1, double RX2, double RY2);
        
        /// <summary>
        /// devgrcmdcircle method
        /// </summary>
        /// <param name="Id">Id parameter</param>
        /// <param name="RX1">RX1 parameter</param>
        /// <param name="RY1">RY1 parameter</param>
        /// <param name="Radius">Radius parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(53)]
        void devgrcmdcircle([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Id, double RX1, double RY1, double Radius);
        
        /// <summary>
        /// devgrcmdarc method
        /// </summary>
        /// <param name="Id">Id parameter</param>
        /// <param name="RX1">RX1 parameter</param>
        /// <param name="RY1">RY1 parameter</param>
        /// <param name="Radius">Radius parameter</param>
        /// <param name="StartAngle">StartAngle parameter</param>
        /// <param name="EndAngle">EndAngle parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(54)]
        void devgrcmdarc([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Id, double RX1, double RY1, double Radius, double StartAngle, double EndAngle);
        
        /// <summary>
        /// devgrcmdtext method
        /// </summary>
        /// <param name="Id">Id parameter</param>
        /// <param name="RX1">RX1 parameter</param>
        /// <param name="RY1">RY1 parameter</param>
        /// <param name="Just">Just parameter</param>
        /// <param name="Height">Height parameter</param>
        /// <param name="Width">Width parameter</param>
        /// <param name="Angle">Angle parameter</param>
        /// <param name="Text">Text parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(55)]
        void devgrcmdtext([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Id, double RX1, double RY1, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Just, double Height, double Width, double Angle, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Text);
        
        /// <summary>
        /// devgrcmdattdef method
        /// </summary>
        /// <param name="Id">Id parameter</param>
        /// <param name="RX1">RX1 parameter</param>
        /// <param name="RY1">RY1 parameter</param>
        /// <param name="Just">Just parameter</param>
        /// <param name="Height">Height parameter</param>
        /// <param name="Width">Width parameter</param>
        /// <param name="Angle">Angle parameter</param>
        /// <param name="AttName">AttName parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(56)]
        void devgrcmdattdef([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Id, double RX1, double RY1, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Just, double Height, double Width, double Angle, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string AttName);
        
        /// <summary>
        /// devgrcmdpicture method
        /// </summary>
        /// <param name="Id">Id parameter</param>
        /// <param name="RX1">RX1 parameter</param>
        /// <param name="RY1">RY1 parameter</param>
        /// <param name="FileName">FileName parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(57)]
        void devgrcmdpicture([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Id, double RX1, double RY1, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName);
        
        /// <summary>
        /// devgrcmdinsert method
        /// </summary>
        /// <param name="Id">Id parameter</param>
        /// <param name="BlockName">BlockName parameter</param>
        /// <param name="RX1">RX1 parameter</param>
        /// <param name="RY1">RY1 parameter</param>
        /// <param name="XScale">XScale parameter</param>
        /// <param name="YScale">YScale parameter</param>
        /// <param name="Rotation">Rotation parameter</param>
        /// <param name="AttValues">AttValues parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(58)]
        void devgrcmdinsert([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Id, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string BlockName, double RX1, double RY1, double XScale, double YScale, double Rotation, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string AttValues);
        
        /// <summary>
        /// devgrcmdfill method
        /// </summary>
        /// <param name="Id">Id parameter</param>
        /// <param name="RX1">RX1 parameter</param>
        /// <param name="RY1">RY1 parameter</param>
        /// <param name="eColor">eColor parameter</param>
        /// <param name="BorderColor">BorderColor parameter</param>
        /// <param name="Style">Style parameter</param>
        /// <param name="Mask">Mask parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(59)]
        void devgrcmdfill([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Id, double RX1, double RY1, int eColor, int BorderColor, int Style, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Mask);
        
        /// <summary>
        /// devgrcmdblock method
        /// </summary>
        /// <param name="BlockName">BlockName parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(60)]
        void devgrcmdblock([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string BlockName);
        
        /// <summary>
        /// devgrcmdendblock method
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(61)]
        void devgrcmdendblock();
        
        /// <summary>
        /// devgrcmdattedit method
        /// </summary>
        /// <param name="Id">Id parameter</param>
        /// <param name="AttValues">AttValues parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(62)]
        void devgrcmdattedit([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Id, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string AttValues);
        
        /// <summary>
        /// devgrcmdrecalc method
        /// </summary>
        /// <param name="RecalcFlag">RecalcFlag parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(63)]
        void devgrcmdrecalc(int RecalcFlag);
        
        /// <summary>
        /// devgrcmddelete method
        /// </summary>
        /// <param name="Type">Type parameter</param>
        /// <param name="Id">Id parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(64)]
        void devgrcmddelete([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Type, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Id);
        
        /// <summary>
        /// devpack method
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(65)]
        void devpack();
        
        /// <summary>
        /// devdrawdwg method
        /// </summary>
        /// <param name="FileName">FileName parameter</param>
        /// <param name="Color">Color parameter</param>
        /// <param name="Layers">Layers parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(66)]
        void devdrawdwg([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName, int Color, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Layers);
        
        /// <summary>
        /// devgrappendf method
        /// </summary>
        /// <param name="FileName">FileName parameter</param>
        /// <param name="Filter">Filter parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(67)]
        void devgrappendf([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Filter);
        
        /// <summary>
        /// devgropen method
        /// </summary>
        /// <param name="FileName">FileName parameter</param>
        /// <returns>devgropen method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(68)]
        int devgropen([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName);
        
        /// <summary>
        /// devgrclose method
        /// </summary>
        /// <param name="FileID">FileID parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(69)]
        void devgrclose(int FileID);
        
        /// <summary>
        /// devgrgetextmin method
        /// </summary>
        /// <param name="FileID">FileID parameter</param>
        /// <param name="MinX">MinX parameter</param>
        /// <param name="MinY">MinY parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(70)]
        void devgrgetextmin(int FileID, ref double MinX, ref double MinY);
        
        /// <summary>
        /// devgrgetextmax method
        /// </summary>
        /// <param name="FileID">FileID parameter</param>
        /// <param name="MaxX">MaxX parameter</param>
        /// <param name="MaxY">MaxY parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(71)]
        void devgrgetextmax(int FileID, ref double MaxX, ref double MaxY);
        
        /// <summary>
        /// devgrgetlaycount method
        /// </summary>
        /// <param name="FileID">FileID parameter</param>
        /// <returns>devgrgetlaycount method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(72)]
        int devgrgetlaycount(int FileID);
        
        /// <summary>
        /// devgrgetblkcount method
        /// </summary>
        /// <param name="FileID">FileID parameter</param>
        /// <returns>devgrgetblkcount method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(73)]
        int devgrgetblkcount(int FileID);
        
        /// <summary>
        /// devgrgetlayer method
        /// </summary>
        /// <param name="FileID">FileID parameter</param>
        /// <param name="Rewind">Rewind parameter</param>
        /// <returns>devgrgetlayer method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(74)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string devgrgetlayer(int FileID, int Rewind);
        
        /// <summary>
        /// devgrgetblock method
        /// </summary>
        /// <param name="FileID">FileID parameter</param>
        /// <param name="Rewind">Rewind parameter</param>
        /// <returns>devgrgetblock method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(75)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string devgrgetblock(int FileID, int Rewind);
        
        /// <summary>
        /// devgrcmdpolygon method
        /// </summary>
        /// <param name="Id">Id parameter</param>
        /// <param name="Style">Style parameter</param>
        /// <param name="BitMask">BitMask parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(76)]
        void devgrcmdpolygon([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Id, int Style, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string BitMask);
        
        /// <summary>
        /// devgrcmdvertex method
        /// </summary>
        /// <param name="RX1">RX1 parameter</param>
        /// <param name="RY1">RY1 parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(77)]
        void devgrcmdvertex(double RX1, double RY1);
        
        /// <summary>
        /// devgrcmdpolycalc method
        /// </summary>
        /// <param name="Id">Id parameter</param>
        /// <param name="Flag">Flag parameter</param>
        /// <param name="RX1">RX1 parameter</param>
        /// <param name="RY1">RY1 parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(78)]
        void devgrcmdpolycalc([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Id, int Flag, double RX1, double RY1);
        
        /// <summary>
        /// devgrcmdpolyconv method
        /// </summary>
        /// <param name="Id">Id parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(79)]
        void devgrcmdpolyconv([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Id);
        
        /// <summary>
        /// devgrcmdsavepolyg method
        /// </summary>
        /// <param name="Id">Id parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(80)]
        void devgrcmdsavepolyg([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Id);
        
        /// <summary>
        /// devgrcmdfreepolyg method
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(81)]
        void devgrcmdfreepolyg();
        
        /// <summary>
        /// devgrseekp method
        /// </summary>
        /// <param name="SeekFlag">SeekFlag parameter</param>
        /// <param name="StartRec">StartRec parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(82)]
        void devgrseekp(int SeekFlag, int StartRec);
        
        /// <summary>
        /// devdisplayf method
        /// </summary>
        /// <param name="FileName">FileName parameter</param>
        /// <param name="ResFactor">ResFactor parameter</param>
        /// <param name="PX1">PX1 parameter</param>
        /// <param name="PY1">PY1 parameter</param>
        /// <param name="PX2">PX2 parameter</param>
        /// <param name="PY2">PY2 parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(83)]
        void devdisplayf([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName, int ResFactor, int PX1, int PY1, int PX2, int PY2);
        
        /// <summary>
        /// devdisplayon method
        /// </summary>
        /// <param name="FileName">FileName parameter</param>
        /// <param name="ResFactor">ResFactor parameter</param>
        /// <param name="PX1">PX1 parameter</param>
        /// <param name="PY1">PY1 parameter</param>
        /// <param name="PX2">PX2 parameter</param>
        /// <param name="PY2">PY2 parameter</param>
        /// <param name="RX1">RX1 parameter</param>
        /// <param name="RY1">RY1 parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(84)]
        void devdisplayon([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName, int ResFactor, int PX1, int PY1, int PX2, int PY2, double RX1, double RY1);
        
        /// <summary>
        /// devdisplayonarea method
        /// </summary>
        /// <param name="FileName">FileName parameter</param>
        /// <param name="PX1">PX1 parameter</param>
        /// <param name="PY1">PY1 parameter</param>
        /// <param name="PX2">PX2 parameter</param>
        /// <param name="PY2">PY2 parameter</param>
        /// <param name="RX1">RX1 parameter</param>
        /// <param name="RY1">RY1 parameter</param>
        /// <param name="RX2">RX2 parameter</param>
        /// <param name="RY2">RY2 parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(85)]
        void devdisplayonarea([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName, int PX1, int PY1, int PX2, int PY2, double RX1, double RY1, double RX2, double RY2);
        
        /// <summary>
        /// devsetzoomout method
        /// </summary>
        /// <param name="ZoomMode">ZoomMode parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(86)]
        void devsetzoomout(int ZoomMode);
        
        /// <summary>
        /// devgrgetcolors method
        /// </summary>
        /// <param name="FileID">FileID parameter</param>
        /// <returns>devgrgetcolors method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(87)]
        int devgrgetcolors(int FileID);
        
        /// <summary>
        /// devgrgetwidth method
        /// </summary>
        /// <param name="FileID">FileID parameter</param>
        /// <returns>devgrgetwidth method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(88)]
        int devgrgetwidth(int FileID);
        
        /// <summary>
        /// devgrgetheight method
        /// </summary>
        /// <param name="FileID">FileID parameter</param>
        /// <returns>devgrgetheight method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(89)]
        int devgrgetheight(int FileID);
        
        /// <summary>
        /// devsetdeviceext method
        /// </summary>
        /// <param name="DevSet">DevSet parameter</param>
        /// <param name="ExtSet">ExtSet parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(90)]
        void devsetdeviceext(int DevSet, int ExtSet);
        
        /// <summary>
        /// devzoomonoff method
        /// </summary>
        /// <param name="OnOff">OnOff parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(91)]
        void devzoomonoff(int OnOff);
        
        /// <summary>
        /// devgetpointdrag method
        /// </summary>
        /// <param name="Prompt">Prompt parameter</param>
        /// <param name="RX1">RX1 parameter</param>
        /// <param name="RY1">RY1 parameter</param>
        /// <param name="RX2">RX2 parameter</param>
        /// <param name="RY2">RY2 parameter</param>
        /// <param name="DragMode">DragMode parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(92)]
        void devgetpointdrag([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Prompt, ref double RX1, ref double RY1, double RX2, double RY2, int DragMode);
        
        /// <summary>
        /// devtoprintscaled method
        /// </summary>
        /// <param name="Top">Top parameter</param>
        /// <param name="Left">Left parameter</param>
        /// <param name="RX1">RX1 parameter</param>
        /// <param name="RY1">RY1 parameter</param>
        /// <param name="RX2">RX2 parameter</param>
        /// <param name="RY2">RY2 parameter</param>
        /// <param name="Unit">Unit parameter</param>
        /// <param name="Scale">Scale parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(93)]
        void devtoprintscaled(int Top, int Left, double RX1, double RY1, double RX2, double RY2, double Unit, double Scale);
        
        /// <summary>
        /// devsetfontext method
        /// </summary>
        /// <param name="FontName">FontName parameter</param>
        /// <param name="FontHeight">FontHeight parameter</param>
        /// <param name="FontWidth">FontWidth parameter</param>
        /// <param name="FontStyle">FontStyle parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(94)]
        void devsetfontext([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FontName, int FontHeight, int FontWidth, int FontStyle);
        
        /// <summary>
        /// devdisplayxyext method
        /// </summary>
        /// <param name="Width">Width parameter</param>
        /// <param name="Height">Height parameter</param>
        /// <param name="ColorFlag">ColorFlag parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(95)]
        void devdisplayxyext(int Width, int Height, int ColorFlag);
        
        /// <summary>
        /// devgrappendeed method
        /// </summary>
        /// <param name="FileName">FileName parameter</param>
        /// <param name="Filter">Filter parameter</param>
        /// <param name="Output">Output parameter</param>
        /// <param name="EEDType">EEDType parameter</param>
        /// <param name="EEDApp">EEDApp parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(96)]
        void devgrappendeed([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Filter, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Output, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string EEDType, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string EEDApp);
        
        /// <summary>
        /// devcreate method
        /// </summary>
        /// <param name="dbName">dbName parameter</param>
        /// <param name="FileName">FileName parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(97)]
        void devcreate([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string dbName, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName);
        
        /// <summary>
        /// devappend method
        /// </summary>
        /// <param name="dbName">dbName parameter</param>
        /// <param name="FileName">FileName parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(98)]
        void devappend([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string dbName, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName);
        
        /// <summary>
        /// devgorecno method
        /// </summary>
        /// <param name="RecNum">RecNum parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(99)]
        void devgorecno(int RecNum);
        
        /// <summary>
        /// devskip method
        /// </summary>
        /// <param name="RecNum">RecNum parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(100)]
        void devskip(int RecNum);
        
        /// <summary>
        /// devseek method
        /// </summary>
        /// <param name="SectId">SectId parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(101)]
        void devseek([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string SectId);
        
        /// <summary>
        /// devreindex method
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(102)]
        void devreindex();
        
        /// <summary>
        /// devgetfield method
        /// </summary>
        /// <param name="FieldName">FieldName parameter</param>
        /// <returns>devgetfield method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(103)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string devgetfield([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FieldName);
        
        /// <summary>
        /// devsetfield method
        /// </summary>
        /// <param name="FieldName">FieldName parameter</param>
        /// <param name="FieldValue">FieldValue parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(104)]
        void devsetfield([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FieldName, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FieldValue);
        
        /// <summary>
        /// devgetfieldlen method
        /// </summary>
        /// <param name="FieldName">FieldName parameter</param>
        /// <returns>devgetfieldlen method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(105)]
        int devgetfieldlen([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FieldName);
        
        /// <summary>
        /// deveof method
        /// </summary>
        /// <returns>deveof method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(106)]
        int deveof();
        
        /// <summary>
        /// devbof method
        /// </summary>
        /// <returns>devbof method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(107)]
        int devbof();
        
        /// <summary>
        /// devgotop method
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(108)]
        void devgotop();
        
        /// <summary>
        /// devgobottom method
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(109)]
        void devgobottom();
        
        /// <summary>
        /// devreccount method
        /// </summary>
        /// <returns>devreccount method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(110)]
        int devreccount();
        
        /// <summary>
        /// devsetdisplayon method
        /// </summary>
        /// <param name="DispOnMode">DispOnMode parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(111)]
        void devsetdisplayon(int DispOnMode);
        
        /// <summary>
        /// devcopy method
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(112)]
        void devcopy();
        
        /// <summary>
        /// devoverview method
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(113)]
        void devoverview();
        
        /// <summary>
        /// devsetdevicehdc method
        /// </summary>
        /// <param name="hdc">HDC parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(114)]
        void devsetdevicehdc([System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_HANDLE")] int hdc);
        
        /// <summary>
        /// devgetview method
        /// </summary>
        /// <param name="ViewX1">ViewX1 parameter</param>
        /// <param name="ViewY1">ViewY1 parameter</param>
        /// <param name="ViewX2">ViewX2 parameter</param>
        /// <param name="ViewY2">ViewY2 parameter</param>
        /// <param name="ZoomFactor">ZoomFactor parameter</param>
        /// <param name="RegenFactor">RegenFactor parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(115)]
        void devgetview(ref double ViewX1, ref double ViewY1, ref double ViewX2, ref double ViewY2, ref double ZoomFactor, ref double RegenFactor);
        
        /// <summary>
        /// devgetregenstatus method
        /// </summary>
        /// <returns>devgetregenstatus method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(116)]
        int devgetregenstatus();
        
        /// <summary>
        /// devgrcmdstyledef method
        /// </summary>
        /// <param name="StyleName">StyleName parameter</param>
        /// <param name="FontName">FontName parameter</param>
        /// <param name="Weight">Weight parameter</param>
        /// <param name="Flags">Flags parameter</param>
        /// <param name="WidthFact">WidthFact parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(117)]
        void devgrcmdstyledef([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string StyleName, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FontName, int Weight, int Flags, double WidthFact);
        
        /// <summary>
        /// devgrcmdstyleset method
        /// </summary>
        /// <param name="StyleName">StyleName parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(118)]
        void devgrcmdstyleset([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string StyleName);
        
        /// <summary>
        /// devsetfontmapfile method
        /// </summary>
        /// <param name="MapFileName">MapFileName parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(119)]
        void devsetfontmapfile([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string MapFileName);
        
        /// <summary>
        /// devsetdisplaydrv method
        /// </summary>
        /// <param name="DrvName">DrvName parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(120)]
        void devsetdisplaydrv([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string DrvName);
        
        /// <summary>
        /// devsaveimage method
        /// </summary>
        /// <param name="FileName">FileName parameter</param>
        /// <param name="Flag">Flag parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(121)]
        void devsaveimage([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName, int Flag);
        
        /// <summary>
        /// devdisplayhdib method
        /// </summary>
        /// <param name="hdib">HDIB parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(122)]
        void devdisplayhdib([System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_HANDLE")] int hdib);
        
        /// <summary>
        /// devdisplayhdibon method
        /// </summary>
        /// <param name="hdib">HDIB parameter</param>
        /// <param name="x1">x1 parameter</param>
        /// <param name="y1">Y1 parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(123)]
        void devdisplayhdibon([System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_HANDLE")] int hdib, double x1, double y1);
        
        /// <summary>
        /// devdisplayhdibonarea method
        /// </summary>
        /// <param name="hdib">HDIB parameter</param>
        /// <param name="x1">x1 parameter</param>
        /// <param name="y1">Y1 parameter</param>
        /// <param name="x2">x2 parameter</param>
        /// <param name="y2">Y2 parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(124)]
        void devdisplayhdibonarea([System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_HANDLE")] int hdib, double x1, double y1, double x2, double y2);
        
        /// <summary>
        /// devsetvectordrv method
        /// </summary>
        /// <param name="DrvName">DrvName parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(125)]
        void devsetvectordrv([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string DrvName);
        
        /// <summary>
        /// devgrgetstylecount method
        /// </summary>
        /// <param name="FileID">FileID parameter</param>
        /// <returns>devgrgetstylecount method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(126)]
        int devgrgetstylecount(int FileID);
        
        /// <summary>
        /// devgrgetstyle method
        /// </summary>
        /// <param name="FileID">FileID parameter</param>
        /// <param name="Rewind">Rewind parameter</param>
        /// <returns>devgrgetstyle method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(127)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string devgrgetstyle(int FileID, int Rewind);
        
        /// <summary>
        /// devgrgetstylefont method
        /// </summary>
        /// <param name="FileID">FileID parameter</param>
        /// <param name="Rewind">Rewind parameter</param>
        /// <returns>devgrgetstylefont method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(128)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string devgrgetstylefont(int FileID, int Rewind);
        
        /// <summary>
        /// devsetautoregen method
        /// </summary>
        /// <param name="AutoRegenDelay">AutoRegenDelay parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(129)]
        void devsetautoregen(int AutoRegenDelay);
        
        /// <summary>
        /// devsetbkgcolor method
        /// </summary>
        /// <param name="BkgRed">BkgRed parameter</param>
        /// <param name="BkgGreen">BkgGreen parameter</param>
        /// <param name="BkgBlue">BkgBlue parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(130)]
        void devsetbkgcolor(int BkgRed, int BkgGreen, int BkgBlue);
        
        /// <summary>
        /// devsetvectorcolor method
        /// </summary>
        /// <param name="Index">Index parameter</param>
        /// <param name="Red">Red parameter</param>
        /// <param name="Green">Green parameter</param>
        /// <param name="Blue">Blue parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(131)]
        void devsetvectorcolor(int Index, int Red, int Green, int Blue);
        
        /// <summary>
        /// devresetvectorcolors method
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(132)]
        void devresetvectorcolors();
        
        /// <summary>
        /// devsetbkgprint method
        /// </summary>
        /// <param name="Flag">Flag parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(133)]
        void devsetbkgprint(int Flag);
        
        /// <summary>
        /// devgrcreateext method
        /// </summary>
        /// <param name="dbName">dbName parameter</param>
        /// <param name="TextLen">TextLen parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(134)]
        void devgrcreateext([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string dbName, int TextLen);
        
        /// <summary>
        /// devsetindex method
        /// </summary>
        /// <param name="NdxName">NdxName parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(135)]
        void devsetindex([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string NdxName);
        
        /// <summary>
        /// devindexon method
        /// </summary>
        /// <param name="KeyExpr">KeyExpr parameter</param>
        /// <param name="NdxName">NdxName parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(136)]
        void devindexon([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string KeyExpr, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string NdxName);
        
        /// <summary>
        /// devsetorder method
        /// </summary>
        /// <param name="NdxNum">NdxNum parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(137)]
        void devsetorder(int NdxNum);
        
        /// <summary>
        /// devappendblank method
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(138)]
        void devappendblank();
        
        /// <summary>
        /// devdelete method
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(139)]
        void devdelete();
        
        /// <summary>
        /// devrecall method
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(140)]
        void devrecall();
        
        /// <summary>
        /// devseeknum method
        /// </summary>
        /// <param name="KeyNum">KeyNum parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(141)]
        void devseeknum(double KeyNum);
        
        /// <summary>
        /// devdeleted method
        /// </summary>
        /// <returns>devdeleted method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(142)]
        int devdeleted();
        
        /// <summary>
        /// devsetacadvectorcolors method
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(143)]
        void devsetacadvectorcolors();
        
        /// <summary>
        /// devsetprinterpen method
        /// </summary>
        /// <param name="Index">Index parameter</param>
        /// <param name="PenWidth">PenWidth parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(144)]
        void devsetprinterpen(int Index, double PenWidth);
        
        /// <summary>
        /// devresetprinterpens method
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(145)]
        void devresetprinterpens();
        
        /// <summary>
        /// devgetvectorcolor method
        /// </summary>
        /// <param name="Index">Index parameter</param>
        /// <param name="Red">Red parameter</param>
        /// <param name="Green">Green parameter</param>
        /// <param name="Blue">Blue parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(146)]
        void devgetvectorcolor(int Index, ref int Red, ref int Green, ref int Blue);
        
        /// <summary>
        /// devgetprinterpen method
        /// </summary>
        /// <param name="Index">Index parameter</param>
        /// <returns>devgetprinterpen method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(147)]
        double devgetprinterpen(int Index);
        
        /// <summary>
        /// devgrdisplayxor method
        /// </summary>
        /// <param name="Id">Id parameter</param>
        /// <param name="Color">Color parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(148)]
        void devgrdisplayxor([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Id, int Color);
        
        /// <summary>
        /// devgrgetlayerstatus method
        /// </summary>
        /// <param name="FileID">FileID parameter</param>
        /// <param name="LayerName">LayerName parameter</param>
        /// <returns>devgrgetlayerstatus method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(149)]
        int devgrgetlayerstatus(int FileID, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string LayerName);
        
        /// <summary>
        /// devkeepvector method
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(150)]
        void devkeepvector();
        
        /// <summary>
        /// devcalibrate4_1 method
        /// </summary>
        /// <param name="PX1">PX1 parameter</param>
        /// <param name="PY1">PY1 parameter</param>
        /// <param name="RX1">RX1 parameter</param>
        /// <param name="RY1">RY1 parameter</param>
        /// <param name="PX2">PX2 parameter</param>
        /// <param name="PY2">PY2 parameter</param>
        /// <param name="RX2">RX2 parameter</param>
        /// <param name="RY2">RY2 parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(151)]
        void devcalibrate4_1(double PX1, double PY1, double RX1, double RY1, double PX2, double PY2, double RX2, double RY2);
        
        /// <summary>
        /// devcalibrate4_2 method
        /// </summary>
        /// <param name="PX3">PX3 parameter</param>
        /// <param name="PY3">PY3 parameter</param>
        /// <param name="RX3">RX3 parameter</param>
        /// <param name="RY3">RY3 parameter</param>
        /// <param name="PX4">PX4 parameter</param>
        /// <param name="PY4">PY4 parameter</param>
        /// <param name="RX4">RX4 parameter</param>
        /// <param name="RY4">RY4 parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(152)]
        void devcalibrate4_2(double PX3, double PY3, double RX3, double RY3, double PX4, double PY4, double RX4, double RY4);
        
        /// <summary>
        /// devsetcalibration method
        /// </summary>
        /// <param name="lpCalibData">lpCalibData parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(153)]
        void devsetcalibration(int lpCalibData);
        
        /// <summary>
        /// devgrcmdvertexnew method
        /// </summary>
        /// <param name="RX1">RX1 parameter</param>
        /// <param name="RY1">RY1 parameter</param>
        /// <param name="Flag">Flag parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(154)]
        void devgrcmdvertexnew(double RX1, double RY1, int Flag);
        
        /// <summary>
        /// devreadentity method
        /// </summary>
        /// <param name="Id">Id parameter</param>
        /// <param name="ReadFlag">ReadFlag parameter</param>
        /// <returns>devreadentity method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(155)]
        int devreadentity([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Id, int ReadFlag);
        
        /// <summary>
        /// devfreeentity method
        /// </summary>
        /// <param name="MemNTT">MemNTT parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(156)]
        void devfreeentity(int MemNTT);
        
        /// <summary>
        /// devwriteentity method
        /// </summary>
        /// <param name="Id">Id parameter</param>
        /// <param name="MemNTT">MemNTT parameter</param>
        /// <param name="WriteFlag">WriteFlag parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(157)]
        void devwriteentity([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Id, int MemNTT, int WriteFlag);
        
        /// <summary>
        /// devsetvectorbkgcolor method
        /// </summary>
        /// <param name="Color">Color parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(158)]
        void devsetvectorbkgcolor(int Color);
        
        /// <summary>
        /// devsetclippolygon method
        /// </summary>
        /// <param name="MemNTT">MemNTT parameter</param>
        /// <param name="Flag">Flag parameter</param>
        /// <returns>devsetclippolygon method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(159)]
        int devsetclippolygon(int MemNTT, int Flag);
        
        /// <summary>
        /// devgetcurrent method
        /// </summary>
        /// <returns>devgetcurrent method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(160)]
        int devgetcurrent();
        
        /// <summary>
        /// devsetdisplist method
        /// </summary>
        /// <param name="Flag">Flag parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(161)]
        void devsetdisplist(int Flag);
        
        /// <summary>
        /// devsetdbdrv method
        /// </summary>
        /// <param name="DrvName">DrvName parameter</param>
        /// <param name="DrvParam">DrvParam parameter</param>
        /// <param name="Flag">Flag parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(162)]
        void devsetdbdrv([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string DrvName, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string DrvParam, int Flag);
        
        /// <summary>
        /// devgrcopytoshp method
        /// </summary>
        /// <param name="ShpName">ShpName parameter</param>
        /// <param name="ShpType">ShpType parameter</param>
        /// <param name="Flag">Flag parameter</param>
        /// <param name="Layer">Layer parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(163)]
        void devgrcopytoshp([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string ShpName, int ShpType, int Flag, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Layer);
        
        /// <summary>
        /// devcalibratepoint method
        /// </summary>
        /// <param name="RasX">RasX parameter</param>
        /// <param name="RasY">RasY parameter</param>
        /// <param name="RealX">RealX parameter</param>
        /// <param name="RealY">RealY parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(164)]
        void devcalibratepoint(double RasX, double RasY, double RealX, double RealY);
        
        /// <summary>
        /// devcalibrateapply method
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(165)]
        void devcalibrateapply();
        
        /// <summary>
        /// devgrcopytoarea method
        /// </summary>
        /// <param name="dbArea">dbArea parameter</param>
        /// <param name="EmptyDest">EmptyDest parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(166)]
        void devgrcopytoarea(int dbArea, int EmptyDest);
        
        /// <summary>
        /// devsetmousepointer method
        /// </summary>
        /// <param name="CursorFileName">CursorFileName parameter</param>
        /// <param name="CursorData">CursorData parameter</param>
        /// <param name="Flag">Flag parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(167)]
        void devsetmousepointer([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string CursorFileName, int CursorData, int Flag);
        
        /// <summary>
        /// devgrcmdhatchparms method
        /// </summary>
        /// <param name="Scale">Scale parameter</param>
        /// <param name="Rotation">Rotation parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(168)]
        void devgrcmdhatchparms(double Scale, double Rotation);
        
        /// <summary>
        /// devgrcmdpolyfill method
        /// </summary>
        /// <param name="Id">Id parameter</param>
        /// <param name="Style">Style parameter</param>
        /// <param name="FillString">FillString parameter</param>
        /// <param name="Scale">Scale parameter</param>
        /// <param name="Rotation">Rotation parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(169)]
        void devgrcmdpolyfill([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Id, int Style, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FillString, double Scale, double Rotation);
        
        /// <summary>
        /// devgrcmdhatchdef method
        /// </summary>
        /// <param name="FileName">FileName parameter</param>
        /// <param name="HatchName">HatchName parameter</param>
        /// <returns>devgrcmdhatchdef method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(170)]
        int devgrcmdhatchdef([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FileName, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string HatchName);
        
        /// <summary>
        /// devpanto method
        /// </summary>
        /// <param name="x">x parameter</param>
        /// <param name="y">y parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(171)]
        void devpanto(double x, double y);
        
        /// <summary>
        /// devsetzoom method
        /// </summary>
        /// <param name="ZoomStep">ZoomStep parameter</param>
        /// <param name="HorzJ">HorzJ parameter</param>
        /// <param name="VertJ">VertJ parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(172)]
        void devsetzoom(double ZoomStep, int HorzJ, int VertJ);
        
        /// <summary>
        /// devgetpointexit method
        /// </summary>
        /// <param name="Button">Button parameter</param>
        /// <param name="x">x parameter</param>
        /// <param name="y">y parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(173)]
        void devgetpointexit(int Button, double x, double y);
        
        /// <summary>
        /// devconfig method
        /// </summary>
        /// <param name="parameter">parameter parameter</param>
        /// <param name="value">value parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(174)]
        void devconfig([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string parameter, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string value);
        
        /// <summary>
        /// devgetpointnow method
        /// </summary>
        /// <param name="ValX">ValX parameter</param>
        /// <param name="ValY">ValY parameter</param>
        /// <returns>devgetpointnow method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(175)]
        int devgetpointnow(ref double ValX, ref double ValY);
        
        /// <summary>
        /// devadddrawing method
        /// </summary>
        /// <param name="Type">Type parameter</param>
        /// <param name="Source">Source parameter</param>
        /// <param name="Alias">Alias parameter</param>
        /// <param name="Properties">Properties parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(176)]
        void devadddrawing([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Type, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Source, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Alias, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Properties);
        
        /// <summary>
        /// devopengrdb method
        /// </summary>
        /// <param name="dbName">dbName parameter</param>
        /// <param name="Alias">Alias parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(177)]
        void devopengrdb([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string dbName, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Alias);
        
        /// <summary>
        /// devreloaddrawing method
        /// </summary>
        /// <param name="Alias">Alias parameter</param>
        /// <param name="OnOff">OnOff parameter</param>
        /// <returns>devreloaddrawing method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(178)]
        int devreloaddrawing([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Alias, int OnOff);
        
        /// <summary>
        /// devonoffdrawing method
        /// </summary>
        /// <param name="Alias">Alias parameter</param>
        /// <param name="OnOff">OnOff parameter</param>
        /// <returns>devonoffdrawing method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(179)]
        int devonoffdrawing([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Alias, int OnOff);
        
        /// <summary>
        /// devcalibdrawing method
        /// </summary>
        /// <param name="Alias">Alias parameter</param>
        /// <param name="lpCalibData">lpCalibData parameter</param>
        /// <returns>devcalibdrawing method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(180)]
        int devcalibdrawing([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Alias, int lpCalibData);
        
        /// <summary>
        /// devcleardrawing method
        /// </summary>
        /// <param name="Alias">Alias parameter</param>
        /// <returns>devcleardrawing method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(181)]
        int devcleardrawing([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Alias);
        
        /// <summary>
        /// devcoordsdrawing method
        /// </summary>
        /// <param name="Alias">Alias parameter</param>
        /// <param name="From">From parameter</param>
        /// <param name="x">x parameter</param>
        /// <param name="y">y parameter</param>
        /// <returns>devcoordsdrawing method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(182)]
        int devcoordsdrawing([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Alias, int From, ref double x, ref double y);
        
        /// <summary>
        /// devsetwndcolor method
        /// </summary>
        /// <param name="Red">Red parameter</param>
        /// <param name="Green">Green parameter</param>
        /// <param name="Blue">Blue parameter</param>
        /// <returns>devsetwndcolor method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(183)]
        int devsetwndcolor(int Red, int Green, int Blue);
        
        /// <summary>
        /// devzoomdrawing method
        /// </summary>
        /// <param name="Alias">Alias parameter</param>
        /// <returns>devzoomdrawing method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(184)]
        int devzoomdrawing([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Alias);
        
        /// <summary>
        /// devzoomwndlock method
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(185)]
        void devzoomwndlock();
        
        /// <summary>
        /// devgetdrawingext method
        /// </summary>
        /// <param name="Alias">Alias parameter</param>
        /// <param name="xmin">xmin parameter</param>
        /// <param name="ymin">ymin parameter</param>
        /// <param name="xmax">xmax parameter</param>
        /// <param name="ymax">ymax parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(186)]
        void devgetdrawingext([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Alias, ref double xmin, ref double ymin, ref double xmax, ref double ymax);
        
        /// <summary>
        /// devmovedrawingtobottom method
        /// </summary>
        /// <param name="Alias">Alias parameter</param>
        /// <returns>devmovedrawingtobottom method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(187)]
        int devmovedrawingtobottom([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Alias);
        
        /// <summary>
        /// devgrcmdline3D method
        /// </summary>
        /// <param name="Id">Id parameter</param>
        /// <param name="RX1">RX1 parameter</param>
        /// <param name="RY1">RY1 parameter</param>
        /// <param name="RZ1">RZ1 parameter</param>
        /// <param name="RX2">RX2 parameter</param>
        /// <param name="RY2">RY2 parameter</param>
        /// <param name="RZ2">RZ2 parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(188)]
        void devgrcmdline3D([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Id, double RX1, double RY1, double RZ1, double RX2, double RY2, double RZ2);
        
        /// <summary>
        /// devgrcmdset3Dview method
        /// </summary>
        /// <param name="Alpha">Alpha parameter</param>
        /// <param name="Beta">Beta parameter</param>
        /// <param name="Gamma">Gamma parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(189)]
        void devgrcmdset3Dview(double Alpha, double Beta, double Gamma);
        
        /// <summary>
        /// devgrcmdset3DUCS method
        /// </summary>
        /// <param name="Alpha">Alpha parameter</param>
        /// <param name="Beta">Beta parameter</param>
        /// <param name="Gamma">Gamma parameter</param>
        /// <param name="XOrig">XOrig parameter</param>
        /// <param name="YOrig">YOrig parameter</param>
        /// <param name="ZOrig">ZOrig parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(190)]
        void devgrcmdset3DUCS(double Alpha, double Beta, double Gamma, double XOrig, double YOrig, double ZOrig);
        
        /// <summary>
        /// devgrcmdget3Dview method
        /// </summary>
        /// <param name="Alpha">Alpha parameter</param>
        /// <param name="Beta">Beta parameter</param>
        /// <param name="Gamma">Gamma parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(191)]
        void devgrcmdget3Dview(ref double Alpha, ref double Beta, ref double Gamma);
        
        /// <summary>
        /// devgrcmdget3DUCS method
        /// </summary>
        /// <param name="Alpha">Alpha parameter</param>
        /// <param name="Beta">Beta parameter</param>
        /// <param name="Gamma">Gamma parameter</param>
        /// <param name="XOrig">XOrig parameter</param>
        /// <param name="YOrig">YOrig parameter</param>
        /// <param name="ZOrig">ZOrig parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(192)]
        void devgrcmdget3DUCS(ref double Alpha, ref double Beta, ref double Gamma, ref double XOrig, ref double YOrig, ref double ZOrig);
        
        /// <summary>
        /// devgrcmdget3Dpointnosnap method
        /// </summary>
        /// <param name="x">x parameter</param>
        /// <param name="y">y parameter</param>
        /// <param name="X3D">X3D parameter</param>
        /// <param name="Y3D">Y3D parameter</param>
        /// <param name="Z3D">Z3D parameter</param>
        /// <returns>devgrcmdget3Dpointnosnap method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(193)]
        int devgrcmdget3Dpointnosnap(double x, double y, ref double X3D, ref double Y3D, ref double Z3D);
        
        /// <summary>
        /// devgrcmdget3Dpoint method
        /// </summary>
        /// <param name="x">x parameter</param>
        /// <param name="y">y parameter</param>
        /// <param name="X3D">X3D parameter</param>
        /// <param name="Y3D">Y3D parameter</param>
        /// <param name="Z3D">Z3D parameter</param>
        /// <returns>devgrcmdget3Dpoint method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(194)]
        int devgrcmdget3Dpoint(double x, double y, ref double X3D, ref double Y3D, ref double Z3D);
        
        /// <summary>
        /// devgrcmdinsert3D method
        /// </summary>
        /// <param name="Id">Id parameter</param>
        /// <param name="BlockName">BlockName parameter</param>
        /// <param name="RX1">RX1 parameter</param>
        /// <param name="RY1">RY1 parameter</param>
        /// <param name="RZ1">RZ1 parameter</param>
        /// <param name="XScale">XScale parameter</param>
        /// <param name="YScale">YScale parameter</param>
        /// <param name="ZScale">ZScale parameter</param>
        /// <param name="RotationX">RotationX parameter</param>
        /// <param name="RotationY">RotationY parameter</param>
        /// <param name="RotationZ">RotationZ parameter</param>
        /// <param name="AttValues">AttValues parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(195)]
        void devgrcmdinsert3D([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Id, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string BlockName, double RX1, double RY1, double RZ1, double XScale, double YScale, double ZScale, double RotationX, double RotationY, double RotationZ, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string AttValues);
        
        /// <summary>
        /// devgrcmdpoint3D method
        /// </summary>
        /// <param name="Id">Id parameter</param>
        /// <param name="RX1">RX1 parameter</param>
        /// <param name="RY1">RY1 parameter</param>
        /// <param name="RZ1">RZ1 parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(196)]
        void devgrcmdpoint3D([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Id, double RX1, double RY1, double RZ1);
        
        /// <summary>
        /// devgrcmdvertex3D method
        /// </summary>
        /// <param name="RX1">RX1 parameter</param>
        /// <param name="RY1">RY1 parameter</param>
        /// <param name="RZ1">RZ1 parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(197)]
        void devgrcmdvertex3D(double RX1, double RY1, double RZ1);
        
        /// <summary>
        /// devgrcmdellipse3D method
        /// </summary>
        /// <param name="Id">Id parameter</param>
        /// <param name="CX1">CX1 parameter</param>
        /// <param name="CY1">CY1 parameter</param>
        /// <param name="CZ1">CZ1 parameter</param>
        /// <param name="VX1">VX1 parameter</param>
        /// <param name="VY1">VY1 parameter</param>
        /// <param name="VZ1">VZ1 parameter</param>
        /// <param name="VX2">VX2 parameter</param>
        /// <param name="VY2">VY2 parameter</param>
        /// <param name="VZ2">VZ2 parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(198)]
        void devgrcmdellipse3D([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Id, double CX1, double CY1, double CZ1, double VX1, double VY1, double VZ1, double VX2, double VY2, double VZ2);
        
        /// <summary>
        /// devgrcmdarc3D method
        /// </summary>
        /// <param name="Id">Id parameter</param>
        /// <param name="CX1">CX1 parameter</param>
        /// <param name="CY1">CY1 parameter</param>
        /// <param name="CZ1">CZ1 parameter</param>
        /// <param name="Radius">Radius parameter</param>
        /// <param name="StartAngle">StartAngle parameter</param>
        /// <param name="EndAngle">EndAngle parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(199)]
        void devgrcmdarc3D([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Id, double CX1, double CY1, double CZ1, double Radius, double StartAngle, double EndAngle);
        
        /// <summary>
        /// devgrcmdtext3D method
        /// </summary>
        /// <param name="Id">Id parameter</param>
        /// <param name="RX1">RX1 parameter</param>
        /// <param name="RY1">RY1 parameter</param>
        /// <param name="RZ1">RZ1 parameter</param>
        /// <param name="Just">Just parameter</param>
        /// <param name="Height">Height parameter</param>
        /// <param name="Width">Width parameter</param>
        /// <param name="AngleX">AngleX parameter</param>
        /// <param name="AngleY">AngleY parameter</param>
        /// <param name="AngleZ">AngleZ parameter</param>
        /// <param name="Text">Text parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(200)]
        void devgrcmdtext3D([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Id, double RX1, double RY1, double RZ1, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Just, double Height, double Width, double AngleX, double AngleY, double AngleZ, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Text);
        
        /// <summary>
        /// devgrcmdattdef3D method
        /// </summary>
        /// <param name="Id">Id parameter</param>
        /// <param name="RX1">RX1 parameter</param>
        /// <param name="RY1">RY1 parameter</param>
        /// <param name="RZ1">RZ1 parameter</param>
        /// <param name="Just">Just parameter</param>
        /// <param name="Height">Height parameter</param>
        /// <param name="Width">Width parameter</param>
        /// <param name="AngleX">AngleX parameter</param>
        /// <param name="AngleY">AngleY parameter</param>
        /// <param name="AngleZ">AngleZ parameter</param>
        /// <param name="AttName">AttName parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(201)]
        void devgrcmdattdef3D([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Id, double RX1, double RY1, double RZ1, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Just, double Height, double Width, double AngleX, double AngleY, double AngleZ, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string AttName);
        
        /// <summary>
        /// devundo method
        /// </summary>
        /// <returns>devundo method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(202)]
        int devundo();
        
        /// <summary>
        /// devaddundogroup method
        /// </summary>
        /// <returns>devaddundogroup method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(203)]
        int devaddundogroup();
        
        /// <summary>
        /// devundocount method
        /// </summary>
        /// <returns>devundocount method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(204)]
        int devundocount();
        
        /// <summary>
        /// devgetcurdbcarea method
        /// </summary>
        /// <returns>devgetcurdbcarea method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(205)]
        int devgetcurdbcarea();
        
        /// <summary>
        /// devgrcmdsetgrid method
        /// </summary>
        /// <param name="AreaMinX">AreaMinX parameter</param>
        /// <param name="AreaMinY">AreaMinY parameter</param>
        /// <param name="AreaMaxX">AreaMaxX parameter</param>
        /// <param name="AreaMaxY">AreaMaxY parameter</param>
        /// <param name="AreaPtX">AreaPtX parameter</param>
        /// <param name="AreaPtY">AreaPtY parameter</param>
        /// <param name="AreaPtZ">AreaPtZ parameter</param>
        /// <param name="NodePtX">NodePtX parameter</param>
        /// <param name="NodePtY">NodePtY parameter</param>
        /// <param name="ApertureX">ApertureX parameter</param>
        /// <param name="ApertureY">ApertureY parameter</param>
        /// <param name="GridLType">GridLType parameter</param>
        /// <param name="GridLWidth">GridLWidth parameter</param>
        /// <param name="GridRed">GridRed parameter</param>
        /// <param name="GridGreen">GridGreen parameter</param>
        /// <param name="GridBlue">GridBlue parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(206)]
        void devgrcmdsetgrid(double AreaMinX, double AreaMinY, double AreaMaxX, double AreaMaxY, double AreaPtX, double AreaPtY, double AreaPtZ, double NodePtX, double NodePtY, double ApertureX, double ApertureY, int GridLType, int GridLWidth, int GridRed, int GridGreen, int GridBlue);
        
        /// <summary>
        /// devgrcmdsetgridangles method
        /// </summary>
        /// <param name="AngX">AngX parameter</param>
        /// <param name="AngY">AngY parameter</param>
        /// <param name="AngZ">AngZ parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(207)]
        void devgrcmdsetgridangles(double AngX, double AngY, double AngZ);
        
        /// <summary>
        /// devgrcmdgrid method
        /// </summary>
        /// <param name="Mode">Mode parameter</param>
        /// <param name="Regen">Regen parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(208)]
        void devgrcmdgrid(int Mode, int Regen);
        
        /// <summary>
        /// devgrcmdsetsnapgrid method
        /// </summary>
        /// <param name="AreaMinX">AreaMinX parameter</param>
        /// <param name="AreaMinY">AreaMinY parameter</param>
        /// <param name="AreaMaxX">AreaMaxX parameter</param>
        /// <param name="AreaMaxY">AreaMaxY parameter</param>
        /// <param name="AreaPtX">AreaPtX parameter</param>
        /// <param name="AreaPtY">AreaPtY parameter</param>
        /// <param name="AreaPtZ">AreaPtZ parameter</param>
        /// <param name="NodePtX">NodePtX parameter</param>
        /// <param name="NodePtY">NodePtY parameter</param>
        /// <param name="ApertureX">ApertureX parameter</param>
        /// <param name="ApertureY">ApertureY parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(209)]
        void devgrcmdsetsnapgrid(double AreaMinX, double AreaMinY, double AreaMaxX, double AreaMaxY, double AreaPtX, double AreaPtY, double AreaPtZ, double NodePtX, double NodePtY, double ApertureX, double ApertureY);
        
        /// <summary>
        /// devgrcmdsnap method
        /// </summary>
        /// <param name="SnapType">SnapType parameter</param>
        /// <param name="PointType">PointType parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(210)]
        void devgrcmdsnap(int SnapType, int PointType);
        
        /// <summary>
        /// devaddsnapdrawing method
        /// </summary>
        /// <param name="Type">Type parameter</param>
        /// <param name="Source">Source parameter</param>
        /// <param name="Alias">Alias parameter</param>
        /// <param name="Properties">Properties parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(211)]
        void devaddsnapdrawing([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Type, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Source, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Alias, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)] object Properties);
        
        /// <summary>
        /// devonoffsnapdrawing method
        /// </summary>
        /// <param name="Alias">Alias parameter</param>
        /// <param name="OnOff">OnOff parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(212)]
        void devonoffsnapdrawing([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Alias, int OnOff);
        
        /// <summary>
        /// devaddsnapgrdb method
        /// </summary>
        /// <param name="Area">Area parameter</param>
        /// <param name="Alias">Alias parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(213)]
        void devaddsnapgrdb(int Area, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Alias);
        
        /// <summary>
        /// devclearsnap method
        /// </summary>
        /// <param name="Alias">Alias parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(214)]
        void devclearsnap([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Alias);
        
        /// <summary>
        /// devsetzoomex method
        /// </summary>
        /// <param name="ScrollZoomStep">ScrollZoomStep parameter</param>
        /// <param name="QuickZoomStep">QuickZoomStep parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(215)]
        void devsetzoomex(double ScrollZoomStep, double QuickZoomStep);
        
        /// <summary>
        /// devgetzoomundocount method
        /// </summary>
        /// <returns>devgetzoomundocount method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(216)]
        int devgetzoomundocount();
        
        /// <summary>
        /// devselectonoff method
        /// </summary>
        /// <param name="OnOff">OnOff parameter</param>
        /// <param name="SelMode">SelMode parameter</param>
        /// <param name="Clear">Clear parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(217)]
        void devselectonoff(short OnOff, short SelMode, short Clear);
        
        /// <summary>
        /// devgrcmdhcolorset method
        /// </summary>
        /// <param name="hColor">hColor parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(218)]
        void devgrcmdhcolorset(int hColor);
        
        /// <summary>
        /// devclearselection method
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(219)]
        void devclearselection();
        
        /// <summary>
        /// devgetselectedids method
        /// </summary>
        /// <param name="count">count parameter</param>
        /// <param name="pIDList">pIDList parameter</param>
        /// <param name="pAreaList">pAreaList parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(220)]
        void devgetselectedids(ref int count, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object pIDList, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object pAreaList);
        
        /// <summary>
        /// devgetselectedcount method
        /// </summary>
        /// <returns>devgetselectedcount method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(221)]
        int devgetselectedcount();
        
        /// <summary>
        /// devisselected method
        /// </summary>
        /// <param name="Id">Id parameter</param>
        /// <param name="DBCArea">DBCArea parameter</param>
        /// <returns>devisselected method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(222)]
        int devisselected([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Id, int DBCArea);
        
        /// <summary>
        /// devcopyentities method
        /// </summary>
        /// <param name="cut">cut parameter</param>
        /// <returns>devcopyentities method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(223)]
        int devcopyentities(int cut);
        
        /// <summary>
        /// devgetcopiedcount method
        /// </summary>
        /// <returns>devgetcopiedcount method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(224)]
        int devgetcopiedcount();
        
        /// <summary>
        /// devclearcopy method
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(225)]
        void devclearcopy();
        
        /// <summary>
        /// devpasteentities method
        /// </summary>
        /// <param name="multiple">multiple parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(226)]
        void devpasteentities(int multiple);
        
        /// <summary>
        /// devcopypasteonoff method
        /// </summary>
        /// <param name="OnOff">OnOff parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(227)]
        void devcopypasteonoff(int OnOff);
        
        /// <summary>
        /// devcontextmenuonoff method
        /// </summary>
        /// <param name="OnOff">OnOff parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(228)]
        void devcontextmenuonoff(int OnOff);
        
        /// <summary>
        /// devcopyentitiesbasept method
        /// </summary>
        /// <param name="cut">cut parameter</param>
        /// <param name="VX">VX parameter</param>
        /// <param name="VY">VY parameter</param>
        /// <param name="VZ">VZ parameter</param>
        /// <returns>devcopyentitiesbasept method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(229)]
        int devcopyentitiesbasept(int cut, double VX, double VY, double VZ);
        
        /// <summary>
        /// devgrcmdget2Dpoint method
        /// </summary>
        /// <param name="X3D">X3D parameter</param>
        /// <param name="Y3D">Y3D parameter</param>
        /// <param name="Z3D">Z3D parameter</param>
        /// <param name="x">x parameter</param>
        /// <param name="y">y parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(230)]
        void devgrcmdget2Dpoint(double X3D, double Y3D, double Z3D, ref double x, ref double y);
        
        /// <summary>
        /// devgrcmdsetspacebounds method
        /// </summary>
        /// <param name="MinX">MinX parameter</param>
        /// <param name="MinY">MinY parameter</param>
        /// <param name="MinZ">MinZ parameter</param>
        /// <param name="MaxX">MaxX parameter</param>
        /// <param name="MaxY">MaxY parameter</param>
        /// <param name="MaxZ">MaxZ parameter</param>
        /// <param name="FloorRed">FloorRed parameter</param>
        /// <param name="FloorGreen">FloorGreen parameter</param>
        /// <param name="FloorBlue">FloorBlue parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(231)]
        void devgrcmdsetspacebounds(double MinX, double MinY, double MinZ, double MaxX, double MaxY, double MaxZ, int FloorRed, int FloorGreen, int FloorBlue);
        
        /// <summary>
        /// devaddundoarea method
        /// </summary>
        /// <param name="Area">Area parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(232)]
        void devaddundoarea(int Area);
        
        /// <summary>
        /// devclearundoarea method
        /// </summary>
        /// <param name="Area">Area parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(233)]
        void devclearundoarea(int Area);
        
        /// <summary>
        /// devclearzoomundo method
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(234)]
        void devclearzoomundo();
        
        /// <summary>
        /// devgrcmdosnapcolorset method
        /// </summary>
        /// <param name="DBCRed">DBCRed parameter</param>
        /// <param name="DBCGreen">DBCGreen parameter</param>
        /// <param name="DBCBlue">DBCBlue parameter</param>
        /// <param name="BKRed">BKRed parameter</param>
        /// <param name="BKGreen">BKGreen parameter</param>
        /// <param name="BKBlue">BKBlue parameter</param>
        /// <param name="GridRed">GridRed parameter</param>
        /// <param name="GridGreen">GridGreen parameter</param>
        /// <param name="GridBlue">GridBlue parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(235)]
        void devgrcmdosnapcolorset(int DBCRed, int DBCGreen, int DBCBlue, int BKRed, int BKGreen, int BKBlue, int GridRed, int GridGreen, int GridBlue);
        
        /// <summary>
        /// devgetaperture method
        /// </summary>
        /// <param name="Aperture">Aperture parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(236)]
        void devgetaperture(ref int Aperture);
        
        /// <summary>
        /// devgrcmdgetOsnapEntity method
        /// </summary>
        /// <param name="EntID">EntID parameter</param>
        /// <param name="EntArea">EntArea parameter</param>
        /// <param name="SnapWhat">SnapWhat parameter</param>
        /// <param name="SnapType">SnapType parameter</param>
        /// <returns>devgrcmdgetOsnapEntity method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(237)]
        int devgrcmdgetOsnapEntity([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string EntID, ref int EntArea, ref int SnapWhat, ref int SnapType);
        
        /// <summary>
        /// devsetselected method
        /// </summary>
        /// <param name="Selected">Selected parameter</param>
        /// <param name="Id">Id parameter</param>
        /// <param name="DBCArea">DBCArea parameter</param>
        /// <returns>devsetselected method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(238)]
        int devsetselected(int Selected, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Id, int DBCArea);
        
        /// <summary>
        /// devdelentities method
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(239)]
        void devdelentities();
        
        /// <summary>
        /// devpanonoff method
        /// </summary>
        /// <param name="OnOff">OnOff parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(240)]
        void devpanonoff(int OnOff);
        
        /// <summary>
        /// devdynzoomonoff method
        /// </summary>
        /// <param name="OnOff">OnOff parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(241)]
        void devdynzoomonoff(int OnOff);
        
        /// <summary>
        /// devgrcmdcircle3D method
        /// </summary>
        /// <param name="Id">Id parameter</param>
        /// <param name="RX1">RX1 parameter</param>
        /// <param name="RY1">RY1 parameter</param>
        /// <param name="RZ1">RZ1 parameter</param>
        /// <param name="Radius">Radius parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(242)]
        void devgrcmdcircle3D([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Id, double RX1, double RY1, double RZ1, double Radius);
        
        /// <summary>
        /// devsetsnapload method
        /// </summary>
        /// <param name="PointType">PointType parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(243)]
        void devsetsnapload(int PointType);
        
        /// <summary>
        /// devgrcmdvertex3Dnew method
        /// </summary>
        /// <param name="RX1">RX1 parameter</param>
        /// <param name="RY1">RY1 parameter</param>
        /// <param name="RZ1">RZ1 parameter</param>
        /// <param name="Flag">Flag parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(244)]
        void devgrcmdvertex3Dnew(double RX1, double RY1, double RZ1, int Flag);
        
        /// <summary>
        /// devquickzoom method
        /// </summary>
        /// <param name="Mode">Mode parameter</param>
        /// <param name="PtX">PtX parameter</param>
        /// <param name="PtY">PtY parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(245)]
        void devquickzoom(int Mode, double PtX, double PtY);
        
        /// <summary>
        /// devgrcmdcanceloperation method
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(246)]
        void devgrcmdcanceloperation();
        
        /// <summary>
        /// devgrcmdguideline method
        /// </summary>
        /// <param name="Enable">Enable parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(247)]
        void devgrcmdguideline(short Enable);
        
        /// <summary>
        /// devgrcmdguidelineoptions method
        /// </summary>
        /// <param name="LineType">LineType parameter</param>
        /// <param name="LineWidth">LineWidth parameter</param>
        /// <param name="LineRed">LineRed parameter</param>
        /// <param name="LineGreen">LineGreen parameter</param>
        /// <param name="LineBlue">LineBlue parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(248)]
        void devgrcmdguidelineoptions(int LineType, int LineWidth, int LineRed, int LineGreen, int LineBlue);
        
        /// <summary>
        /// devgrcmdguidelinelength method
        /// </summary>
        /// <returns>devgrcmdguidelinelength method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(249)]
        double devgrcmdguidelinelength();
        
        /// <summary>
        /// devgrcmdsetortho method
        /// </summary>
        /// <param name="Enable">Enable parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(250)]
        void devgrcmdsetortho(int Enable);
        
        /// <summary>
        /// devgrcmdmoveentities method
        /// </summary>
        /// <param name="BaseX">BaseX parameter</param>
        /// <param name="BaseY">BaseY parameter</param>
        /// <param name="BaseZ">BaseZ parameter</param>
        /// <param name="ShowGuideLine">ShowGuideLine parameter</param>
        /// <returns>devgrcmdmoveentities method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(251)]
        int devgrcmdmoveentities(double BaseX, double BaseY, double BaseZ, int ShowGuideLine);
        
        /// <summary>
        /// devgrcmdrotateentities method
        /// </summary>
        /// <param name="BaseX">BaseX parameter</param>
        /// <param name="BaseY">BaseY parameter</param>
        /// <param name="BaseZ">BaseZ parameter</param>
        /// <param name="ShowGuideLine">ShowGuideLine parameter</param>
        /// <returns>devgrcmdrotateentities method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(252)]
        int devgrcmdrotateentities(double BaseX, double BaseY, double BaseZ, int ShowGuideLine);
        
        /// <summary>
        /// devgrcmdstretchentities method
        /// </summary>
        /// <param name="BaseX">BaseX parameter</param>
        /// <param name="BaseY">BaseY parameter</param>
        /// <param name="BaseZ">BaseZ parameter</param>
        /// <param name="ShowGuideLine">ShowGuideLine parameter</param>
        /// <returns>devgrcmdstretchentities method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(253)]
        int devgrcmdstretchentities(double BaseX, double BaseY, double BaseZ, int ShowGuideLine);
        
        /// <summary>
        /// devgrcmdmirrorentities method
        /// </summary>
        /// <param name="BaseX">BaseX parameter</param>
        /// <param name="BaseY">BaseY parameter</param>
        /// <param name="BaseZ">BaseZ parameter</param>
        /// <param name="ShowGuideLine">ShowGuideLine parameter</param>
        /// <returns>devgrcmdmirrorentities method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(254)]
        int devgrcmdmirrorentities(double BaseX, double BaseY, double BaseZ, int ShowGuideLine);
        
        /// <summary>
        /// devgrcmdsetsnapcoords method
        /// </summary>
        /// <param name="SnapCoords">SnapCoords parameter</param>
        /// <returns>devgrcmdsetsnapcoords method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(255)]
        int devgrcmdsetsnapcoords(short SnapCoords);
        
        /// <summary>
        /// devgrcmdendoperation method
        /// </summary>
        /// <param name="RX1">RX1 parameter</param>
        /// <param name="RY1">RY1 parameter</param>
        /// <param name="RZ1">RZ1 parameter</param>
        /// <returns>devgrcmdendoperation method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(256)]
        int devgrcmdendoperation(double RX1, double RY1, double RZ1);
        
        /// <summary>
        /// devgrcmd3Daxes method
        /// </summary>
        /// <param name="Enable">Enable parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(257)]
        void devgrcmd3Daxes(short Enable);
        
        /// <summary>
        /// devgrcmd3Daxesoptions method
        /// </summary>
        /// <param name="FollowUCS">FollowUCS parameter</param>
        /// <param name="LineType">LineType parameter</param>
        /// <param name="LineWidth">LineWidth parameter</param>
        /// <param name="LineRed">LineRed parameter</param>
        /// <param name="LineGreen">LineGreen parameter</param>
        /// <param name="LineBlue">LineBlue parameter</param>
        /// <param name="AxesLength">AxesLength parameter</param>
        /// <param name="LabelDist">LabelDist parameter</param>
        /// <param name="ArrowLength">ArrowLength parameter</param>
        /// <param name="ArrowWidth">ArrowWidth parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(258)]
        void devgrcmd3Daxesoptions(short FollowUCS, int LineType, int LineWidth, int LineRed, int LineGreen, int LineBlue, int AxesLength, int LabelDist, int ArrowLength, int ArrowWidth);
        
        /// <summary>
        /// devaddsearcharea method
        /// </summary>
        /// <param name="Area">Area parameter</param>
        /// <returns>devaddsearcharea method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(259)]
        int devaddsearcharea(int Area);
        
        /// <summary>
        /// devremovesearcharea method
        /// </summary>
        /// <param name="Area">Area parameter</param>
        /// <returns>devremovesearcharea method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(260)]
        int devremovesearcharea(int Area);
        
        /// <summary>
        /// devselectall method
        /// </summary>
        /// <returns>devselectall method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(261)]
        int devselectall();
        
        /// <summary>
        /// devshowcrosspointer method
        /// </summary>
        /// <param name="Show">Show parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(262)]
        void devshowcrosspointer(short Show);
        
        /// <summary>
        /// devmovedrawingtotop method
        /// </summary>
        /// <param name="Alias">Alias parameter</param>
        /// <returns>devmovedrawingtotop method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(263)]
        int devmovedrawingtotop([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Alias);
        
        /// <summary>
        /// devgetversion method
        /// </summary>
        /// <returns>devgetversion method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(264)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string devgetversion();
        
        /// <summary>
        /// devgetconfig method
        /// </summary>
        /// <param name="parameter">parameter parameter</param>
        /// <returns>devgetconfig method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(265)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string devgetconfig([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string parameter);
        
        /// <summary>
        /// devclipsnapdrawing method
        /// </summary>
        /// <param name="Alias">Alias parameter</param>
        /// <param name="ClipX1">ClipX1 parameter</param>
        /// <param name="ClipY1">ClipY1 parameter</param>
        /// <param name="ClipZ1">ClipZ1 parameter</param>
        /// <param name="ClipX2">ClipX2 parameter</param>
        /// <param name="ClipY2">ClipY2 parameter</param>
        /// <param name="ClipZ2">ClipZ2 parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(266)]
        void devclipsnapdrawing([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Alias, double ClipX1, double ClipY1, double ClipZ1, double ClipX2, double ClipY2, double ClipZ2);
        
        /// <summary>
        /// devgetlasterror method
        /// </summary>
        /// <param name="pErrorCode">pErrorCode parameter</param>
        /// <returns>devgetlasterror method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(267)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string devgetlasterror(ref int pErrorCode);
        
        /// <summary>
        /// devgetgraphichwnd method
        /// </summary>
        /// <returns>devgetgraphichwnd method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(268)]
        int devgetgraphichwnd();
        
        /// <summary>
        /// devgetfielddouble method
        /// </summary>
        /// <param name="FieldName">FieldName parameter</param>
        /// <returns>devgetfielddouble method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(269)]
        double devgetfielddouble([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FieldName);
        
        /// <summary>
        /// devgetdisplayhbitmap method
        /// </summary>
        /// <returns>devgetdisplayhbitmap method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(270)]
        int devgetdisplayhbitmap();
        
        /// <summary>
        /// devgetcalibdrawing method
        /// </summary>
        /// <param name="Alias">Alias parameter</param>
        /// <returns>devgetcalibdrawing method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(271)]
        int devgetcalibdrawing([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Alias);
        
        /// <summary>
        /// devgrcmdguidelineorig method
        /// </summary>
        /// <param name="BaseX">BaseX parameter</param>
        /// <param name="BaseY">BaseY parameter</param>
        /// <param name="BaseZ">BaseZ parameter</param>
        /// <returns>devgrcmdguidelineorig method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(272)]
        int devgrcmdguidelineorig(double BaseX, double BaseY, double BaseZ);
        
        /// <summary>
        /// devgetcopiedids method
        /// </summary>
        /// <param name="count">count parameter</param>
        /// <param name="pIDList">pIDList parameter</param>
        /// <param name="pAreaList">pAreaList parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(273)]
        void devgetcopiedids(ref int count, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object pIDList, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object pAreaList);
        
        /// <summary>
        /// devgetpastedids method
        /// </summary>
        /// <param name="count">count parameter</param>
        /// <param name="pIDList">pIDList parameter</param>
        /// <param name="pAreaList">pAreaList parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(274)]
        void devgetpastedids(ref int count, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object pIDList, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)] ref object pAreaList);
        
        /// <summary>
        /// devsetunselectkeycode method
        /// </summary>
        /// <param name="KeyCode">KeyCode parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(275)]
        void devsetunselectkeycode(int KeyCode);
        
        /// <summary>
        /// devgrcmdset3Dvieworig method
        /// </summary>
        /// <param name="XOrig">XOrig parameter</param>
        /// <param name="YOrig">YOrig parameter</param>
        /// <param name="ZOrig">ZOrig parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(276)]
        void devgrcmdset3Dvieworig(double XOrig, double YOrig, double ZOrig);
        
        /// <summary>
        /// devgrcmdget3Dvieworig method
        /// </summary>
        /// <param name="XOrig">XOrig parameter</param>
        /// <param name="YOrig">YOrig parameter</param>
        /// <param name="ZOrig">ZOrig parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(277)]
        void devgrcmdget3Dvieworig(ref double XOrig, ref double YOrig, ref double ZOrig);
        
        /// <summary>
        /// devsetmeasureformat method
        /// </summary>
        /// <param name="MeasureFormat">MeasureFormat parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(278)]
        void devsetmeasureformat([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string MeasureFormat);
        
        /// <summary>
        /// devshowmeasure method
        /// </summary>
        /// <param name="Show">Show parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(279)]
        void devshowmeasure(short Show);
        
        /// <summary>
        /// devgetpointnowsnap method
        /// </summary>
        /// <param name="ValX">ValX parameter</param>
        /// <param name="ValY">ValY parameter</param>
        /// <returns>devgetpointnowsnap method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(280)]
        int devgetpointnowsnap(ref double ValX, ref double ValY);
        
        /// <summary>
        /// devgrcmdsetsnapangles method
        /// </summary>
        /// <param name="AngX">AngX parameter</param>
        /// <param name="AngY">AngY parameter</param>
        /// <param name="AngZ">AngZ parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(281)]
        void devgrcmdsetsnapangles(double AngX, double AngY, double AngZ);
        
        /// <summary>
        /// devgrcmdsetorthoex method
        /// </summary>
        /// <param name="Enable">Enable parameter</param>
        /// <param name="WhatCoord">WhatCoord parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(282)]
        void devgrcmdsetorthoex(int Enable, int WhatCoord);
        
        /// <summary>
        /// devappendblankid method
        /// </summary>
        /// <param name="Id">Id parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(283)]
        void devappendblankid([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Id);
        
        /// <summary>
        /// devremovesnapentity method
        /// </summary>
        /// <param name="Id">Id parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(284)]
        void devremovesnapentity([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Id);
        
        /// <summary>
        /// devgetfieldstr method
        /// </summary>
        /// <param name="FieldName">FieldName parameter</param>
        /// <returns>devgetfieldstr method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(285)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string devgetfieldstr([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string FieldName);
        
        /// <summary>
        /// devgrcmdgetguidelineorig method
        /// </summary>
        /// <param name="XOrig">XOrig parameter</param>
        /// <param name="YOrig">YOrig parameter</param>
        /// <param name="ZOrig">ZOrig parameter</param>
        /// <returns>devgrcmdgetguidelineorig method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(286)]
        int devgrcmdgetguidelineorig(ref double XOrig, ref double YOrig, ref double ZOrig);
        
        /// <summary>
        /// devgrcmdset3DUCSNoRegen method
        /// </summary>
        /// <param name="Alpha">Alpha parameter</param>
        /// <param name="Beta">Beta parameter</param>
        /// <param name="Gamma">Gamma parameter</param>
        /// <param name="XOrig">XOrig parameter</param>
        /// <param name="YOrig">YOrig parameter</param>
        /// <param name="ZOrig">ZOrig parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(287)]
        void devgrcmdset3DUCSNoRegen(double Alpha, double Beta, double Gamma, double XOrig, double YOrig, double ZOrig);
        
        /// <summary>
        /// devsetselectedex method
        /// </summary>
        /// <param name="Selected">Selected parameter</param>
        /// <param name="Id">Id parameter</param>
        /// <param name="DBCArea">DBCArea parameter</param>
        /// <param name="doRegen">doRegen parameter</param>
        /// <returns>devsetselectedex method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(288)]
        int devsetselectedex(int Selected, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Id, int DBCArea, int doRegen);
        
        /// <summary>
        /// devupdatescreenselection method
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(289)]
        void devupdatescreenselection();
        
        /// <summary>
        /// devgrcmdsetsnapgridsymbol method
        /// </summary>
        /// <param name="Symbol">Symbol parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(290)]
        void devgrcmdsetsnapgridsymbol(int Symbol);
        
        /// <summary>
        /// deviscurdbcareavalid method
        /// </summary>
        /// <returns>deviscurdbcareavalid method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(291)]
        int deviscurdbcareavalid();
        
        /// <summary>
        /// devisdbcareavalid method
        /// </summary>
        /// <param name="Area">Area parameter</param>
        /// <returns>devisdbcareavalid method return value</returns>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(292)]
        int devisdbcareavalid(int Area);
        
        /// <summary>
        /// devsetupdatescreenselection method
        /// </summary>
        /// <param name="updatemode">updatemode parameter</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(293)]
        void devsetupdatescreenselection(int updatemode);
    }
}
