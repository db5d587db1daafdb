/*
 * Exposes a COM coclass to managed code as a class whose members are all extern methods, each
 * tagged with a DispId, so every call is forwarded by the runtime to the COM object behind the
 * instance. No member has a managed body and the class declares no fields, so nothing is kept on
 * the managed side. Any link between calls lives inside the COM object, and related calls must
 * therefore go to one instance. Such links include an int returned by one member and passed to
 * another, as with devgropen and the FileID members or devreadentity and the MemNTT members.
 * Values cross as ints, shorts, doubles, BSTR strings, an IDispatch object and VARIANT objects,
 * and ref parameters carry results back into the caller's variables. Many members share one
 * parameter shape and differ only in DispId, so the member name is the only thing that selects the
 * call.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
namespace ObriMex
{
	/// <summary>
	/// Runtime-callable wrapper for the COM class with this CLSID. Instantiating it with new goes
	/// through COM activation, and FCanCreate marks the coclass as creatable.
	/// ClassInterfaceType.None means no class interface is generated, so every member is reached
	/// through the IIGADbcad and IGADbcad interfaces listed here.
	/// </summary>
	[ComImport]
	[Guid("AFF55CE3-EF78-4450-BEDF-9CC2A82D755A")]
	[ClassInterface(ClassInterfaceType.None)]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	public class IGADbcadClass : IIGADbcad, ObriMex.IGADbcad
	{
		/// <summary>
		/// None of these extern members has a managed body. InternalCall with
		/// MethodCodeType.Runtime tells the runtime to forward each call to the COM object. BStr
		/// string parameters are converted to COM BSTRs for the call and released afterwards, so
		/// the callee must not keep the pointer.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(1)]
		public extern virtual void devdisplay([MarshalAs(UnmanagedType.BStr)] [In] string fname);

		/// <summary>
		/// The returned BSTR is converted to a managed string, and the marshaler frees the native
		/// copy. Callers get an ordinary string they own.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(2)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public extern virtual string devgrgetversion([In] int FileID);

		/// <summary>
		/// ValX and ValY are passed by reference. The callee can overwrite them, so whatever the
		/// caller puts in them beforehand may not survive the call.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(3)]
		public extern virtual void devgetpoint([MarshalAs(UnmanagedType.BStr)] [In] string Prompt, ref double ValX, ref double ValY);

		/// <summary>
		/// The bool return uses default COM-class marshaling, so the value is converted from the
		/// native boolean the interface declares. Keep this signature in step with the interface,
		/// or the result can be misread.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(4)]
		public extern virtual bool devstarted();

		/// <summary>
		/// devstart returns an int status, while devstarted returns a bool. The two use different
		/// types, so do not compare their results directly.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(5)]
		public extern virtual int devstart();

		/// <summary>
		/// No argument goes in and no value comes back. Any effect stays in the COM object behind
		/// this instance, so it should be called on the same instance used for the earlier calls it
		/// relates to.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(6)]
		public extern virtual void devend();

		/// <summary>
		/// Width and Height are 32-bit ints passed by value. devdisplayxyext at DispId 95 takes the
		/// same pair followed by a third int, ColorFlag, so calls written for one do not compile
		/// against the other.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(7)]
		public extern virtual void devdisplayxy([In] int Width, [In] int Height);

		/// <summary>
		/// The call takes two point pairs, each with a P pair and an R pair, in the fixed order PX,
		/// PY, RX, RY, then the second point. Swapping any argument silently produces a different
		/// calibration, because all eight are plain doubles.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(8)]
		public extern virtual void devcalibrate([In] double PX1, [In] double PY1, [In] double RX1, [In] double RY1, [In] double PX2, [In] double PY2, [In] double RX2, [In] double RY2);

		/// <summary>
		/// This takes no parameters, unlike devgrdisplayid and devgrdisplayxor, which both take an
		/// Id string and an int Color for a single item.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(9)]
		public extern virtual void devgrdisplay();

		/// <summary>
		/// This is the parameterless form. devregenw at DispId 11 takes a rectangle as four doubles
		/// instead.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(10)]
		public extern virtual void devregen();

		/// <summary>
		/// The four doubles go in by value, so the caller's variables are never changed. They
		/// follow the X1, Y1, X2, Y2 order that devzoomw and devdraw also use, and one rectangle
		/// can be passed to each of them unchanged.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(11)]
		public extern virtual void devregenw([In] double RX1, [In] double RY1, [In] double RX2, [In] double RY2);

		/// <summary>
		/// ZoomMode is an int by value. devsetzoomout at DispId 86 takes an int with the same name,
		/// but it is a separate call with its own DispId.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(12)]
		public extern virtual void devzoom([In] int ZoomMode);

		/// <summary>
		/// The layout matches devregenw: the first corner comes as RX1, RY1, then the second as
		/// RX2, RY2. Since all four are doubles, a corner given in Y, X order compiles without
		/// warning.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(13)]
		public extern virtual void devzoomw([In] double RX1, [In] double RY1, [In] double RX2, [In] double RY2);

		/// <summary>
		/// No value crosses the boundary in either direction, so any result can only be seen
		/// through later calls on this instance.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(14)]
		public extern virtual void devbalance();

		/// <summary>
		/// Both coordinates are converted in place through ref. Reusing the same variables for
		/// input and output is intended by this signature. devrtof below has the same shape.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(15)]
		public extern virtual void devftor(ref double PX1, ref double PY1);

		/// <summary>
		/// Both coordinates are ref doubles. C# requires them to be definitely assigned variables
		/// of exact type double, so a float or int variable will not bind and must first be copied
		/// into a double.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(16)]
		public extern virtual void devrtof(ref double RX1, ref double RY1);

		/// <summary>
		/// Both inputs and the result are 32-bit ints. What Request selects is resolved inside the
		/// COM object, so the meaning of the returned int depends on the Request value passed with
		/// it.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(17)]
		public extern virtual int devgetwindow([In] int WinID, [In] int Request);

		/// <summary>
		/// The int result is read from the COM object at call time. Two calls in a row can return
		/// different values if that object's state changed between them.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(18)]
		public extern virtual int devlastkey();

		/// <summary>
		/// The four doubles after FileName are two corner coordinates, in the same X1, Y1, X2, Y2
		/// order that devregenw, devzoomw and devdisplayonarea use.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(19)]
		public extern virtual void devdraw([MarshalAs(UnmanagedType.BStr)] [In] string FileName, [In] double RX1, [In] double RY1, [In] double RX2, [In] double RY2);

		/// <summary>
		/// ClearMode is a single int passed by value. Nothing is returned, so the call itself gives
		/// no sign of whether anything changed.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(20)]
		public extern virtual void devgrclear([In] int ClearMode);

		/// <summary>
		/// The coordinate pair is [In] here, unlike devftor and devrtof, so the caller's doubles
		/// keep their values. The only result is the returned int.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(21)]
		public extern virtual int devcolor([In] double RX1, [In] double RY1);

		/// <summary>
		/// DevSet is an int by value. devsetdeviceext at DispId 90 adds a second int, ExtSet, after
		/// the same first argument.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(22)]
		public extern virtual void devsetdevice([In] int DevSet);

		/// <summary>
		/// CoordFlag is a plain int. This declaration applies no range check, so any validation of
		/// the value happens inside the COM object.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(23)]
		public extern virtual void devsetcoord([In] int CoordFlag);

		/// <summary>
		/// The order is FontName as a BSTR, then height, then width, both ints. devsetfontext takes
		/// the same three and adds an int FontStyle at the end.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(24)]
		public extern virtual void devsetfont([MarshalAs(UnmanagedType.BStr)] [In] string FontName, [In] int FontHeight, [In] int FontWidth);

		/// <summary>
		/// RegenFlag is an int by value. devsetautoregen also takes a single int but has its own
		/// DispId, 129, so the two are not interchangeable.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(25)]
		public extern virtual void devsetregen([In] int RegenFlag);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(26)]
		public extern virtual void deveject();

		/// <summary>
		/// Row and Col are both ints and come before Text. Swapping them compiles, and the text
		/// then goes to a different cell.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(27)]
		public extern virtual void devsay([In] int Row, [In] int Col, [MarshalAs(UnmanagedType.BStr)] [In] string Text);

		/// <summary>
		/// Five ints are passed by value in Top, Left, Bottom, Right, LineType order. Every one has
		/// the same type, so a shifted argument is not caught by the compiler.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(28)]
		public extern virtual void devbox([In] int Top, [In] int Left, [In] int Bottom, [In] int Right, [In] int LineType);

		/// <summary>
		/// The first four ints and the last int are integers; the middle four are doubles. Passing
		/// a window corner as double to the int parameters needs an explicit cast, and the cast
		/// truncates.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(29)]
		public extern virtual void devtoprint([In] int Upper, [In] int Left, [In] int Bottom, [In] int Right, [In] double RX1, [In] double RY1, [In] double RX2, [In] double RY2, [In] int ReCalc);

		/// <summary>
		/// The result is an int. Together with devcol it is read through two separate calls, so the
		/// COM object's state can change between reading the row and reading the column.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(30)]
		public extern virtual int devrow();

		/// <summary>
		/// This returns the same int type that devsay takes for Col. A value read here can be
		/// passed straight to it without conversion.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(31)]
		public extern virtual int devcol();

		/// <summary>
		/// dbName is marshalled as a BSTR. devselect, devcloseall and the record-level calls that
		/// follow take no database name, so they act on whatever the COM object currently holds.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(32)]
		public extern virtual void devuse([MarshalAs(UnmanagedType.BStr)] [In] string dbName);

		/// <summary>
		/// No arguments and no result. Calls made after it see whatever state the COM object has
		/// been left in.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(33)]
		public extern virtual void devcloseall();

		/// <summary>
		/// dbArea is an int, the same type as the area parameters of devgrcopytoarea,
		/// devaddsnapgrdb and devisdbcareavalid, so area values pass between them without
		/// conversion.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(34)]
		public extern virtual void devselect([In] int dbArea);

		/// <summary>
		/// The Id string comes first, then Color as an int. devgrdisplayxor at DispId 148 has
		/// exactly this parameter list, so only the member name selects between them.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(35)]
		public extern virtual void devgrdisplayid([MarshalAs(UnmanagedType.BStr)] [In] string Id, [In] int Color);

		/// <summary>
		/// The result is an int, not a bool. C# will not accept it as an if condition without an
		/// explicit comparison.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(36)]
		public extern virtual int devfound();

		/// <summary>
		/// StartRec is an int record number, the same type devrecno returns. That lets a seek
		/// continue from the last result.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(37)]
		public extern virtual void devgrseek([In] double RX1, [In] double RY1, [In] int StartRec);

		/// <summary>
		/// This returns an int of the same type that devgrseek and devgrseekp accept as StartRec
		/// and devgorecno accepts as RecNum.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(38)]
		public extern virtual int devrecno();

		/// <summary>
		/// Aperture is an int by value. devgetaperture at DispId 236 reads an int back through a
		/// ref parameter with the same name.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(39)]
		public extern virtual void devsetaperture([In] int Aperture);

		/// <summary>
		/// GrSeekFlag is an int by value, and nothing is returned to the caller.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(40)]
		public extern virtual void devsetgrseekall([In] int GrSeekFlag);

		/// <summary>
		/// The returned BSTR becomes a managed string. Its value can be passed to the many members
		/// here that take an Id string.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(41)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public extern virtual string devgetid();

		/// <summary>
		/// FileName is a BSTR. devgrappendf and devgrappendeed keep this first argument and add
		/// further strings after it.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(42)]
		public extern virtual void devgrappend([MarshalAs(UnmanagedType.BStr)] [In] string FileName);

		/// <summary>
		/// There is one BSTR argument and no result. devgrcopytoshp and devgrcopytoarea have the
		/// same name prefix but take different arguments.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(43)]
		public extern virtual void devgrcopyto([MarshalAs(UnmanagedType.BStr)] [In] string FileName);

		/// <summary>
		/// TextLen is passed as a 32-bit int. devgrcreateext takes the same parameters under a
		/// different DispId.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(44)]
		public extern virtual void devgrcreate([MarshalAs(UnmanagedType.BStr)] [In] string dbName, [In] int TextLen);

		/// <summary>
		/// LayerName is a BSTR. devgrcmdlayeroff, devgrcmdlayerdef and devgrcmdlayerset all take
		/// the same first argument, so one layer string can be reused across them.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(45)]
		public extern virtual void devgrcmdlayeron([MarshalAs(UnmanagedType.BStr)] [In] string LayerName);

		/// <summary>
		/// Its signature is identical to devgrcmdlayeron and devgrcmdlayerset, so only the DispId,
		/// 46, tells it apart in a late-bound call.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(46)]
		public extern virtual void devgrcmdlayeroff([MarshalAs(UnmanagedType.BStr)] [In] string LayerName);

		/// <summary>
		/// eColor comes before eLine, and both are ints. A swapped pair compiles, and it matches
		/// the single ints taken by devgrcmdecolorset and devgrcmdelineset.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(47)]
		public extern virtual void devgrcmdlayerdef([MarshalAs(UnmanagedType.BStr)] [In] string LayerName, [In] int eColor, [In] int eLine);

		/// <summary>
		/// This takes only the layer string, like devgrcmdlayeron and devgrcmdlayeroff, and nothing
		/// comes back.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(48)]
		public extern virtual void devgrcmdlayerset([MarshalAs(UnmanagedType.BStr)] [In] string LayerName);

		/// <summary>
		/// eColor has the same int type as the eColor parameters of devgrcmdlayerdef and
		/// devgrcmdfill, so one value can feed all three.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(49)]
		public extern virtual void devgrcmdecolorset([In] int eColor);

		/// <summary>
		/// eLine is an int, as in devgrcmdlayerdef. It is sent alone here, without a layer name.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(50)]
		public extern virtual void devgrcmdelineset([In] int eLine);

		/// <summary>
		/// The Id comes first, then X and Y as doubles. devgrcmdpoint3D at DispId 196 appends RZ1,
		/// so a 2D call needs one extra argument to move to 3D.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(51)]
		public extern virtual void devgrcmdpoint([MarshalAs(UnmanagedType.BStr)] [In] string Id, [In] double RX1, [In] double RY1);

		/// <summary>
		/// The two endpoints follow the Id as RX1, RY1, RX2, RY2. devgrcmdline3D inserts a Z after
		/// each Y, so arguments for the 2D form do not line up positionally there.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(52)]
		public extern virtual void devgrcmdline([MarshalAs(UnmanagedType.BStr)] [In] string Id, [In] double RX1, [In] double RY1, [In] double RX2, [In] double RY2);

		/// <summary>
		/// The centre comes before Radius, and all are doubles. devgrcmdcircle3D places RZ1 before
		/// Radius, so reusing a 2D argument list there shifts Radius into the Z slot.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(53)]
		public extern virtual void devgrcmdcircle([MarshalAs(UnmanagedType.BStr)] [In] string Id, [In] double RX1, [In] double RY1, [In] double Radius);

		/// <summary>
		/// The two doubles after the radius are StartAngle and EndAngle. The units are
		/// set by the engine, not by this declaration.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(54)]
		public extern virtual void devgrcmdarc([MarshalAs(UnmanagedType.BStr)] [In] string Id, [In] double RX1, [In] double RY1, [In] double Radius, [In] double StartAngle, [In] double EndAngle);

		/// <summary>
		/// Just and Text are both strings. They sit at different positions and the compiler cannot
		/// tell them apart, so keep the argument order exact.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(55)]
		public extern virtual void devgrcmdtext([MarshalAs(UnmanagedType.BStr)] [In] string Id, [In] double RX1, [In] double RY1, [MarshalAs(UnmanagedType.BStr)] [In] string Just, [In] double Height, [In] double Width, [In] double Angle, [MarshalAs(UnmanagedType.BStr)] [In] string Text);

		/// <summary>
		/// The layout is the same as devgrcmdtext, with AttName in the position of Text. Just and
		/// AttName are two strings at separate positions, so the compiler cannot catch them
		/// swapped.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(56)]
		public extern virtual void devgrcmdattdef([MarshalAs(UnmanagedType.BStr)] [In] string Id, [In] double RX1, [In] double RY1, [MarshalAs(UnmanagedType.BStr)] [In] string Just, [In] double Height, [In] double Width, [In] double Angle, [MarshalAs(UnmanagedType.BStr)] [In] string AttName);

		/// <summary>
		/// Id and FileName are both BSTRs with two doubles between them. Swapping the two strings
		/// still compiles.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(57)]
		public extern virtual void devgrcmdpicture([MarshalAs(UnmanagedType.BStr)] [In] string Id, [In] double RX1, [In] double RY1, [MarshalAs(UnmanagedType.BStr)] [In] string FileName);

		/// <summary>
		/// AttValues is one string, not a collection. Any structure inside it is up to the callee.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(58)]
		public extern virtual void devgrcmdinsert([MarshalAs(UnmanagedType.BStr)] [In] string Id, [MarshalAs(UnmanagedType.BStr)] [In] string BlockName, [In] double RX1, [In] double RY1, [In] double XScale, [In] double YScale, [In] double Rotation, [MarshalAs(UnmanagedType.BStr)] [In] string AttValues);

		/// <summary>
		/// Three ints sit between the coordinate doubles and the Mask string, in the order eColor,
		/// BorderColor, Style. A misplaced int is not caught.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(59)]
		public extern virtual void devgrcmdfill([MarshalAs(UnmanagedType.BStr)] [In] string Id, [In] double RX1, [In] double RY1, [In] int eColor, [In] int BorderColor, [In] int Style, [MarshalAs(UnmanagedType.BStr)] [In] string Mask);

		/// <summary>
		/// This takes only BlockName. devgrcmdendblock takes nothing, so any pairing between the
		/// two is state held in the COM object.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(60)]
		public extern virtual void devgrcmdblock([MarshalAs(UnmanagedType.BStr)] [In] string BlockName);

		/// <summary>
		/// No arguments are passed. Because it names no block, any link to an earlier devgrcmdblock
		/// call exists only inside the COM object behind this instance.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(61)]
		public extern virtual void devgrcmdendblock();

		/// <summary>
		/// The Id comes first, then AttValues, both BSTRs. AttValues is a single string, in the
		/// same form that devgrcmdinsert takes.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(62)]
		public extern virtual void devgrcmdattedit([MarshalAs(UnmanagedType.BStr)] [In] string Id, [MarshalAs(UnmanagedType.BStr)] [In] string AttValues);

		/// <summary>
		/// RecalcFlag is an int by value. The trailing ReCalc of devtoprint is also an int but
		/// belongs to a different call.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(63)]
		public extern virtual void devgrcmdrecalc([In] int RecalcFlag);

		/// <summary>
		/// Type comes before Id, and both are strings. Reversing them compiles without complaint.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(64)]
		public extern virtual void devgrcmddelete([MarshalAs(UnmanagedType.BStr)] [In] string Type, [MarshalAs(UnmanagedType.BStr)] [In] string Id);

		/// <summary>
		/// It takes no arguments and returns nothing, so its effect is visible only through later
		/// calls on the same instance.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(65)]
		public extern virtual void devpack();

		/// <summary>
		/// FileName and Layers are strings with the int Color between them. Layers is one string,
		/// so any list inside it must be formatted by the caller.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(66)]
		public extern virtual void devdrawdwg([MarshalAs(UnmanagedType.BStr)] [In] string FileName, [In] int Color, [MarshalAs(UnmanagedType.BStr)] [In] string Layers);

		/// <summary>
		/// FileName comes first, then Filter. devgrappendeed keeps this prefix and adds Output,
		/// EEDType and EEDApp, five strings in all.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(67)]
		public extern virtual void devgrappendf([MarshalAs(UnmanagedType.BStr)] [In] string FileName, [MarshalAs(UnmanagedType.BStr)] [In] string Filter);

		/// <summary>
		/// devgropen returns an int, and the FileID parameters of the devgr...get methods below are
		/// the same type. A value is returned through devgrclose with the same int.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(68)]
		public extern virtual int devgropen([MarshalAs(UnmanagedType.BStr)] [In] string FileName);

		/// <summary>
		/// It takes the FileID int that devgropen returned. Nothing comes back, so this call gives
		/// no status of its own.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(69)]
		public extern virtual void devgrclose([In] int FileID);

		/// <summary>
		/// MinX and MinY are filled by reference. devgrgetextmax below follows the same pattern for
		/// the upper corner.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(70)]
		public extern virtual void devgrgetextmin([In] int FileID, ref double MinX, ref double MinY);

		/// <summary>
		/// MaxX and MaxY are ref. C# requires them to hold values before the call even though the
		/// callee may overwrite both.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(71)]
		public extern virtual void devgrgetextmax([In] int FileID, ref double MaxX, ref double MaxY);

		/// <summary>
		/// An int goes in and an int comes out for the given FileID. devgrgetblkcount,
		/// devgrgetstylecount and devgrgetcolors have the same int-in, int-out shape.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(72)]
		public extern virtual int devgrgetlaycount([In] int FileID);

		/// <summary>
		/// Its shape is the same as devgrgetlaycount. By name it pairs with devgrgetblock, which
		/// takes the same FileID plus a Rewind int.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(73)]
		public extern virtual int devgrgetblkcount([In] int FileID);

		/// <summary>
		/// Rewind is an int flag passed on each call. Repeated calls with the same FileID are how
		/// the result varies, so the call sequence matters to the result.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(74)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public extern virtual string devgrgetlayer([In] int FileID, [In] int Rewind);

		/// <summary>
		/// It takes the same FileID and Rewind ints as devgrgetlayer. The BSTR result is converted
		/// to a managed string for the caller.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(75)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public extern virtual string devgrgetblock([In] int FileID, [In] int Rewind);

		/// <summary>
		/// devgrcmdpolygon, devgrcmdvertex and the poly calls that follow take no shared handle.
		/// Any link between them is state held inside the COM object, so they must be called on the
		/// same instance.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(76)]
		public extern virtual void devgrcmdpolygon([MarshalAs(UnmanagedType.BStr)] [In] string Id, [In] int Style, [MarshalAs(UnmanagedType.BStr)] [In] string BitMask);

		/// <summary>
		/// Only a coordinate pair is passed, with no Id. devgrcmdvertexnew adds an int Flag, and
		/// devgrcmdvertex3D adds a Z coordinate.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(77)]
		public extern virtual void devgrcmdvertex([In] double RX1, [In] double RY1);

		/// <summary>
		/// The Id comes first, then an int Flag, then a coordinate pair by value. Nothing is
		/// returned to the caller.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(78)]
		public extern virtual void devgrcmdpolycalc([MarshalAs(UnmanagedType.BStr)] [In] string Id, [In] int Flag, [In] double RX1, [In] double RY1);

		/// <summary>
		/// This takes only an Id string. devgrcmdsavepolyg has the same signature, so the member
		/// name alone selects between them.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(79)]
		public extern virtual void devgrcmdpolyconv([MarshalAs(UnmanagedType.BStr)] [In] string Id);

		/// <summary>
		/// One Id string goes in and no result comes back.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(80)]
		public extern virtual void devgrcmdsavepolyg([MarshalAs(UnmanagedType.BStr)] [In] string Id);

		/// <summary>
		/// There are no arguments, so it acts only on whatever the COM object holds from earlier
		/// poly calls made on this instance.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(81)]
		public extern virtual void devgrcmdfreepolyg();

		/// <summary>
		/// SeekFlag comes first, then StartRec, and both are ints. Reversing them compiles
		/// silently.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(82)]
		public extern virtual void devgrseekp([In] int SeekFlag, [In] int StartRec);

		/// <summary>
		/// The pixel-corner parameters are ints here, while devdisplayon and devdisplayonarea add
		/// double coordinates after the same int block.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(83)]
		public extern virtual void devdisplayf([MarshalAs(UnmanagedType.BStr)] [In] string FileName, [In] int ResFactor, [In] int PX1, [In] int PY1, [In] int PX2, [In] int PY2);

		/// <summary>
		/// This is the same int block as devdisplayf, ResFactor and then four pixel ints, followed
		/// by one double coordinate pair.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(84)]
		public extern virtual void devdisplayon([MarshalAs(UnmanagedType.BStr)] [In] string FileName, [In] int ResFactor, [In] int PX1, [In] int PY1, [In] int PX2, [In] int PY2, [In] double RX1, [In] double RY1);

		/// <summary>
		/// Unlike devdisplayon, there is no ResFactor, and the int block starts right after
		/// FileName. Arguments copied from a devdisplayon call land one slot off.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(85)]
		public extern virtual void devdisplayonarea([MarshalAs(UnmanagedType.BStr)] [In] string FileName, [In] int PX1, [In] int PY1, [In] int PX2, [In] int PY2, [In] double RX1, [In] double RY1, [In] double RX2, [In] double RY2);

		/// <summary>
		/// ZoomMode is an int by value, the same type and name as in devzoom.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(86)]
		public extern virtual void devsetzoomout([In] int ZoomMode);

		/// <summary>
		/// An int comes back for the FileID, the same shape as the other devgrget counters.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(87)]
		public extern virtual int devgrgetcolors([In] int FileID);

		/// <summary>
		/// Width and height come back as separate ints. A ratio of them needs a cast to double
		/// first, because integer division truncates: for example, 3 / 2 gives 1, while 3.0 / 2
		/// gives 1.5.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(88)]
		public extern virtual int devgrgetwidth([In] int FileID);

		/// <summary>
		/// This is the height half of the pair with devgrgetwidth. Both take the same FileID.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(89)]
		public extern virtual int devgrgetheight([In] int FileID);

		/// <summary>
		/// DevSet comes before ExtSet. Its first argument is the same as devsetdevice's only
		/// argument.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(90)]
		public extern virtual void devsetdeviceext([In] int DevSet, [In] int ExtSet);

		/// <summary>
		/// OnOff is an int, not a bool. The same int OnOff pattern appears in devpanonoff,
		/// devdynzoomonoff and devcopypasteonoff.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(91)]
		public extern virtual void devzoomonoff([In] int OnOff);

		/// <summary>
		/// RX1 and RY1 are ref and may be overwritten. RX2 and RY2 are input-only, even though they
		/// look like the same kind of value.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(92)]
		public extern virtual void devgetpointdrag([MarshalAs(UnmanagedType.BStr)] [In] string Prompt, ref double RX1, ref double RY1, [In] double RX2, [In] double RY2, [In] int DragMode);

		/// <summary>
		/// Unit and Scale are the last two doubles. A mixed-up order compiles silently because
		/// every trailing parameter is double.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(93)]
		public extern virtual void devtoprintscaled([In] int Top, [In] int Left, [In] double RX1, [In] double RY1, [In] double RX2, [In] double RY2, [In] double Unit, [In] double Scale);

		/// <summary>
		/// This is devsetfont with a trailing int FontStyle. A call written for devsetfont needs
		/// one more argument here.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(94)]
		public extern virtual void devsetfontext([MarshalAs(UnmanagedType.BStr)] [In] string FontName, [In] int FontHeight, [In] int FontWidth, [In] int FontStyle);

		/// <summary>
		/// This is devdisplayxy's Width and Height with a third int, ColorFlag, appended.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(95)]
		public extern virtual void devdisplayxyext([In] int Width, [In] int Height, [In] int ColorFlag);

		/// <summary>
		/// Five BSTRs come in a row, and any two can be swapped without a compile error. Named
		/// arguments keep such a call readable and correct.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(96)]
		public extern virtual void devgrappendeed([MarshalAs(UnmanagedType.BStr)] [In] string FileName, [MarshalAs(UnmanagedType.BStr)] [In] string Filter, [MarshalAs(UnmanagedType.BStr)] [In] string Output, [MarshalAs(UnmanagedType.BStr)] [In] string EEDType, [MarshalAs(UnmanagedType.BStr)] [In] string EEDApp);

		/// <summary>
		/// dbName comes before FileName. devappend has the same two-string layout, so swapping them
		/// compiles in both.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(97)]
		public extern virtual void devcreate([MarshalAs(UnmanagedType.BStr)] [In] string dbName, [MarshalAs(UnmanagedType.BStr)] [In] string FileName);

		/// <summary>
		/// It has the same signature as devcreate and is selected only by its DispId, 98.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(98)]
		public extern virtual void devappend([MarshalAs(UnmanagedType.BStr)] [In] string dbName, [MarshalAs(UnmanagedType.BStr)] [In] string FileName);

		/// <summary>
		/// RecNum is an int, the type devrecno returns.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(99)]
		public extern virtual void devgorecno([In] int RecNum);

		/// <summary>
		/// Its int parameter is also named RecNum, as in devgorecno, but it is a different call
		/// with DispId 100.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(100)]
		public extern virtual void devskip([In] int RecNum);

		/// <summary>
		/// SectId is a BSTR. devseeknum takes a double key instead, so string and numeric lookups
		/// use separate members.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(101)]
		public extern virtual void devseek([MarshalAs(UnmanagedType.BStr)] [In] string SectId);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(102)]
		public extern virtual void devreindex();

		/// <summary>
		/// The field value comes back as a string. devgetfielddouble and devgetfieldstr read by the
		/// same FieldName string but return other forms.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(103)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public extern virtual string devgetfield([MarshalAs(UnmanagedType.BStr)] [In] string FieldName);

		/// <summary>
		/// FieldName comes first, then FieldValue, both strings. A numeric value must be converted
		/// to a string by the caller before this call.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(104)]
		public extern virtual void devsetfield([MarshalAs(UnmanagedType.BStr)] [In] string FieldName, [MarshalAs(UnmanagedType.BStr)] [In] string FieldValue);

		/// <summary>
		/// An int is returned for a FieldName, with the field named as a BSTR just as in
		/// devgetfield.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(105)]
		public extern virtual int devgetfieldlen([MarshalAs(UnmanagedType.BStr)] [In] string FieldName);

		/// <summary>
		/// The result is an int, not a bool, so a test such as if (deveof()) does not compile and
		/// needs an explicit comparison.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(106)]
		public extern virtual int deveof();

		/// <summary>
		/// This has the same int-returning shape as deveof, with no parameters.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(107)]
		public extern virtual int devbof();

		/// <summary>
		/// No arguments; the only effect is on the position state held by the COM object.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(108)]
		public extern virtual void devgotop();

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(109)]
		public extern virtual void devgobottom();

		/// <summary>
		/// The count comes back as a 32-bit int.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(110)]
		public extern virtual int devreccount();

		/// <summary>
		/// DispOnMode is an int by value, and nothing is returned.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(111)]
		public extern virtual void devsetdisplayon([In] int DispOnMode);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(112)]
		public extern virtual void devcopy();

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(113)]
		public extern virtual void devoverview();

		/// <summary>
		/// ComAliasName marks this int as an OLE_HANDLE in the type library. The managed side sees
		/// a 32-bit int, so any handle passed must fit that width.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(114)]
		public extern virtual void devsetdevicehdc([ComAliasName("stdole.OLE_HANDLE")] [In] int hdc);

		/// <summary>
		/// Six values are returned by reference: two view corners, then ZoomFactor and RegenFactor.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(115)]
		public extern virtual void devgetview(ref double ViewX1, ref double ViewY1, ref double ViewX2, ref double ViewY2, ref double ZoomFactor, ref double RegenFactor);

		/// <summary>
		/// The status is an int read at call time. It can change after later calls on this
		/// instance.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(116)]
		public extern virtual int devgetregenstatus();

		/// <summary>
		/// StyleName and FontName are adjacent BSTRs, so a swap compiles. Weight and Flags follow
		/// as ints, then WidthFact as a double.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(117)]
		public extern virtual void devgrcmdstyledef([MarshalAs(UnmanagedType.BStr)] [In] string StyleName, [MarshalAs(UnmanagedType.BStr)] [In] string FontName, [In] int Weight, [In] int Flags, [In] double WidthFact);

		/// <summary>
		/// This takes the same StyleName string that devgrcmdstyledef defines.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(118)]
		public extern virtual void devgrcmdstyleset([MarshalAs(UnmanagedType.BStr)] [In] string StyleName);

		/// <summary>
		/// One BSTR argument, MapFileName, and no result.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(119)]
		public extern virtual void devsetfontmapfile([MarshalAs(UnmanagedType.BStr)] [In] string MapFileName);

		/// <summary>
		/// DrvName is a BSTR. devsetvectordrv and devsetdbdrv take a driver name in the same first
		/// position.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(120)]
		public extern virtual void devsetdisplaydrv([MarshalAs(UnmanagedType.BStr)] [In] string DrvName);

		/// <summary>
		/// FileName comes first, then an int Flag, and nothing is returned.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(121)]
		public extern virtual void devsaveimage([MarshalAs(UnmanagedType.BStr)] [In] string FileName, [In] int Flag);

		/// <summary>
		/// hdib is an OLE_HANDLE carried as a 32-bit int, like devsetdevicehdc. The three
		/// devdisplayhdib variants take the same handle followed by zero, two or four coordinates.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(122)]
		public extern virtual void devdisplayhdib([ComAliasName("stdole.OLE_HANDLE")] [In] int hdib);

		/// <summary>
		/// The handle is followed by one double pair, x1 and y1.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(123)]
		public extern virtual void devdisplayhdibon([ComAliasName("stdole.OLE_HANDLE")] [In] int hdib, [In] double x1, [In] double y1);

		/// <summary>
		/// The handle is followed by two double pairs in x1, y1, x2, y2 order, matching the
		/// rectangle order used elsewhere here.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(124)]
		public extern virtual void devdisplayhdibonarea([ComAliasName("stdole.OLE_HANDLE")] [In] int hdib, [In] double x1, [In] double y1, [In] double x2, [In] double y2);

		/// <summary>
		/// It has the same single-string shape as devsetdisplaydrv but a different DispId, 125.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(125)]
		public extern virtual void devsetvectordrv([MarshalAs(UnmanagedType.BStr)] [In] string DrvName);

		/// <summary>
		/// An int comes back for a FileID, just as devgrgetlaycount and devgrgetblkcount return
		/// theirs.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(126)]
		public extern virtual int devgrgetstylecount([In] int FileID);

		/// <summary>
		/// FileID and Rewind are ints, and the result is a managed string converted from the BSTR.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(127)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public extern virtual string devgrgetstyle([In] int FileID, [In] int Rewind);

		/// <summary>
		/// It has the same parameters as devgrgetstyle. Reading a style and its font takes two
		/// separate calls to the COM object.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(128)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public extern virtual string devgrgetstylefont([In] int FileID, [In] int Rewind);

		/// <summary>
		/// AutoRegenDelay is an int. Its unit is fixed by the engine, not by this declaration.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(129)]
		public extern virtual void devsetautoregen([In] int AutoRegenDelay);

		/// <summary>
		/// The colour goes as three separate ints, red, green and blue, rather than one packed
		/// value.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(130)]
		public extern virtual void devsetbkgcolor([In] int BkgRed, [In] int BkgGreen, [In] int BkgBlue);

		/// <summary>
		/// Index comes first, then red, green and blue. devgetvectorcolor reads the same three back
		/// through ref ints for an Index.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(131)]
		public extern virtual void devsetvectorcolor([In] int Index, [In] int Red, [In] int Green, [In] int Blue);

		/// <summary>
		/// No arguments and no result.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(132)]
		public extern virtual void devresetvectorcolors();

		/// <summary>
		/// Flag is one int passed by value.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(133)]
		public extern virtual void devsetbkgprint([In] int Flag);

		/// <summary>
		/// Its parameter list is identical to devgrcreate's. Only the DispId, 134 here against 44,
		/// selects which one runs.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(134)]
		public extern virtual void devgrcreateext([MarshalAs(UnmanagedType.BStr)] [In] string dbName, [In] int TextLen);

		/// <summary>
		/// NdxName is a BSTR, and devindexon takes the same name as its second argument.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(135)]
		public extern virtual void devsetindex([MarshalAs(UnmanagedType.BStr)] [In] string NdxName);

		/// <summary>
		/// KeyExpr comes before NdxName, and both are strings, so swapping them compiles.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(136)]
		public extern virtual void devindexon([MarshalAs(UnmanagedType.BStr)] [In] string KeyExpr, [MarshalAs(UnmanagedType.BStr)] [In] string NdxName);

		/// <summary>
		/// NdxNum is an int, which selects by number rather than by the index name the other two
		/// members take.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(137)]
		public extern virtual void devsetorder([In] int NdxNum);

		/// <summary>
		/// No arguments. devappendblankid takes an Id string in addition.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(138)]
		public extern virtual void devappendblank();

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(139)]
		public extern virtual void devdelete();

		/// <summary>
		/// No arguments and no result.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(140)]
		public extern virtual void devrecall();

		/// <summary>
		/// KeyNum is a double. An int key converts to it implicitly, so no cast is needed at the
		/// call site.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(141)]
		public extern virtual void devseeknum([In] double KeyNum);

		/// <summary>
		/// The result is an int, not a bool, and is compared explicitly in C#.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(142)]
		public extern virtual int devdeleted();

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(143)]
		public extern virtual void devsetacadvectorcolors();

		/// <summary>
		/// Index comes first as an int, then PenWidth as a double. devgetprinterpen returns the
		/// double for an Index.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(144)]
		public extern virtual void devsetprinterpen([In] int Index, [In] double PenWidth);

		/// <summary>
		/// No arguments; it is the reset paired by name with devsetprinterpen.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(145)]
		public extern virtual void devresetprinterpens();

		/// <summary>
		/// The three colour components come back through ref ints. Their previous values are
		/// overwritten.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(146)]
		public extern virtual void devgetvectorcolor([In] int Index, ref int Red, ref int Green, ref int Blue);

		/// <summary>
		/// This is one of the few members returning a double. The value comes back directly, not
		/// through a ref parameter.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(147)]
		public extern virtual double devgetprinterpen([In] int Index);

		/// <summary>
		/// Its signature is identical to devgrdisplayid, so the two are distinguished only by name
		/// and DispId.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(148)]
		public extern virtual void devgrdisplayxor([MarshalAs(UnmanagedType.BStr)] [In] string Id, [In] int Color);

		/// <summary>
		/// FileID comes before LayerName, and the status returns as an int.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(149)]
		public extern virtual int devgrgetlayerstatus([In] int FileID, [MarshalAs(UnmanagedType.BStr)] [In] string LayerName);

		/// <summary>
		/// No arguments and no result.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(150)]
		public extern virtual void devkeepvector();

		/// <summary>
		/// It has the same eight-double layout as devcalibrate, for points one and two.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(151)]
		public extern virtual void devcalibrate4_1([In] double PX1, [In] double PY1, [In] double RX1, [In] double RY1, [In] double PX2, [In] double PY2, [In] double RX2, [In] double RY2);

		/// <summary>
		/// Points three and four come in the same P-then-R order as devcalibrate4_1, so the two
		/// calls together supply four point pairs.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(152)]
		public extern virtual void devcalibrate4_2([In] double PX3, [In] double PY3, [In] double RX3, [In] double RY3, [In] double PX4, [In] double PY4, [In] double RX4, [In] double RY4);

		/// <summary>
		/// lpCalibData is a 32-bit int. devcalibdrawing takes an int with the same name, and
		/// devgetcalibdrawing returns an int.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(153)]
		public extern virtual void devsetcalibration([In] int lpCalibData);

		/// <summary>
		/// The coordinate pair comes with an int Flag. devgrcmdvertex3Dnew has the same shape with
		/// a Z added.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(154)]
		public extern virtual void devgrcmdvertexnew([In] double RX1, [In] double RY1, [In] int Flag);

		/// <summary>
		/// devreadentity returns an int, and devfreeentity, devwriteentity and devsetclippolygon
		/// all take an int named MemNTT. Only this shared type ties them together.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(155)]
		public extern virtual int devreadentity([MarshalAs(UnmanagedType.BStr)] [In] string Id, [In] int ReadFlag);

		/// <summary>
		/// It takes only the MemNTT int and returns nothing.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(156)]
		public extern virtual void devfreeentity([In] int MemNTT);

		/// <summary>
		/// The Id string comes first, then MemNTT, then WriteFlag. The two ints are adjacent, so a
		/// swap is not caught.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(157)]
		public extern virtual void devwriteentity([MarshalAs(UnmanagedType.BStr)] [In] string Id, [In] int MemNTT, [In] int WriteFlag);

		/// <summary>
		/// Color is one int by value.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(158)]
		public extern virtual void devsetvectorbkgcolor([In] int Color);

		/// <summary>
		/// MemNTT comes first, then Flag, and an int result comes back.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(159)]
		public extern virtual int devsetclippolygon([In] int MemNTT, [In] int Flag);

		/// <summary>
		/// The result is an int read at call time from the COM object.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(160)]
		public extern virtual int devgetcurrent();

		/// <summary>
		/// Flag is one int by value.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(161)]
		public extern virtual void devsetdisplist([In] int Flag);

		/// <summary>
		/// DrvName then DrvParam, both strings, followed by an int Flag.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(162)]
		public extern virtual void devsetdbdrv([MarshalAs(UnmanagedType.BStr)] [In] string DrvName, [MarshalAs(UnmanagedType.BStr)] [In] string DrvParam, [In] int Flag);

		/// <summary>
		/// The ShpName string and two ints, then a Layer string. The two strings sit apart, so they
		/// are harder to mix up than adjacent ones.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(163)]
		public extern virtual void devgrcopytoshp([MarshalAs(UnmanagedType.BStr)] [In] string ShpName, [In] int ShpType, [In] int Flag, [MarshalAs(UnmanagedType.BStr)] [In] string Layer);

		/// <summary>
		/// The raster pair comes before the real pair. devcalibrateapply takes no arguments, so any
		/// link between the two is state held in the COM object.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(164)]
		public extern virtual void devcalibratepoint([In] double RasX, [In] double RasY, [In] double RealX, [In] double RealY);

		/// <summary>
		/// No arguments; it relies on earlier calls to the same instance.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(165)]
		public extern virtual void devcalibrateapply();

		/// <summary>
		/// dbArea comes before EmptyDest, and both are ints.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(166)]
		public extern virtual void devgrcopytoarea([In] int dbArea, [In] int EmptyDest);

		/// <summary>
		/// The CursorFileName string comes first, then CursorData and Flag as ints.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(167)]
		public extern virtual void devsetmousepointer([MarshalAs(UnmanagedType.BStr)] [In] string CursorFileName, [In] int CursorData, [In] int Flag);

		/// <summary>
		/// Scale comes before Rotation, both doubles. devgrcmdpolyfill takes the same pair at the
		/// end of its own list.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(168)]
		public extern virtual void devgrcmdhatchparms([In] double Scale, [In] double Rotation);

		/// <summary>
		/// Style is an int and FillString a string, and they sit between the Id and the trailing
		/// Scale and Rotation doubles.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(169)]
		public extern virtual void devgrcmdpolyfill([MarshalAs(UnmanagedType.BStr)] [In] string Id, [In] int Style, [MarshalAs(UnmanagedType.BStr)] [In] string FillString, [In] double Scale, [In] double Rotation);

		/// <summary>
		/// FileName then HatchName strings, with an int result.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(170)]
		public extern virtual int devgrcmdhatchdef([MarshalAs(UnmanagedType.BStr)] [In] string FileName, [MarshalAs(UnmanagedType.BStr)] [In] string HatchName);

		/// <summary>
		/// x and y are doubles by value.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(171)]
		public extern virtual void devpanto([In] double x, [In] double y);

		/// <summary>
		/// ZoomStep is a double, then HorzJ and VertJ as ints. devsetzoomex takes two doubles
		/// instead.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(172)]
		public extern virtual void devsetzoom([In] double ZoomStep, [In] int HorzJ, [In] int VertJ);

		/// <summary>
		/// The Button int comes first, then x and y as doubles by value. Nothing is returned.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(173)]
		public extern virtual void devgetpointexit([In] int Button, [In] double x, [In] double y);

		/// <summary>
		/// The parameter and value strings are written here. devgetconfig reads a value back by the
		/// same parameter string.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(174)]
		public extern virtual void devconfig([MarshalAs(UnmanagedType.BStr)] [In] string parameter, [MarshalAs(UnmanagedType.BStr)] [In] string value);

		/// <summary>
		/// This is like devgetpoint without a Prompt and with an int result. devgetpointnowsnap has
		/// the identical signature at DispId 280.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(175)]
		public extern virtual int devgetpointnow(ref double ValX, ref double ValY);

		/// <summary>
		/// Properties is marshalled as an IDispatch pointer, so the object passed must be usable as
		/// a COM IDispatch. devaddsnapdrawing uses the same parameter.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(176)]
		public extern virtual void devadddrawing([MarshalAs(UnmanagedType.BStr)] [In] string Type, [MarshalAs(UnmanagedType.BStr)] [In] string Source, [MarshalAs(UnmanagedType.BStr)] [In] string Alias, [MarshalAs(UnmanagedType.IDispatch)] [In] object Properties);

		/// <summary>
		/// dbName comes before Alias, and both are strings.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(177)]
		public extern virtual void devopengrdb([MarshalAs(UnmanagedType.BStr)] [In] string dbName, [MarshalAs(UnmanagedType.BStr)] [In] string Alias);

		/// <summary>
		/// It is keyed by the Alias string given to devadddrawing, with an int OnOff.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(178)]
		public extern virtual int devreloaddrawing([MarshalAs(UnmanagedType.BStr)] [In] string Alias, [In] int OnOff);

		/// <summary>
		/// It has the same Alias-plus-int signature as devreloaddrawing, so only the DispId
		/// separates them.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(179)]
		public extern virtual int devonoffdrawing([MarshalAs(UnmanagedType.BStr)] [In] string Alias, [In] int OnOff);

		/// <summary>
		/// Alias and lpCalibData go in, and the result is an int.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(180)]
		public extern virtual int devcalibdrawing([MarshalAs(UnmanagedType.BStr)] [In] string Alias, [In] int lpCalibData);

		/// <summary>
		/// Only the Alias is passed, and the status comes back as an int.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(181)]
		public extern virtual int devcleardrawing([MarshalAs(UnmanagedType.BStr)] [In] string Alias);

		/// <summary>
		/// From is an input selector, and x and y are converted in place by reference. The int
		/// return is separate from the coordinates.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(182)]
		public extern virtual int devcoordsdrawing([MarshalAs(UnmanagedType.BStr)] [In] string Alias, [In] int From, ref double x, ref double y);

		/// <summary>
		/// Three int colour components go in, and an int comes back.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(183)]
		public extern virtual int devsetwndcolor([In] int Red, [In] int Green, [In] int Blue);

		/// <summary>
		/// It is keyed by Alias alone, with an int result.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(184)]
		public extern virtual int devzoomdrawing([MarshalAs(UnmanagedType.BStr)] [In] string Alias);

		/// <summary>
		/// No arguments and no result.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(185)]
		public extern virtual void devzoomwndlock();

		/// <summary>
		/// Four ref doubles come back in min-pair then max-pair order. devgrgetextmin and
		/// devgrgetextmax split the same kind of bounds across two calls.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(186)]
		public extern virtual void devgetdrawingext([MarshalAs(UnmanagedType.BStr)] [In] string Alias, ref double xmin, ref double ymin, ref double xmax, ref double ymax);

		/// <summary>
		/// devmovedrawingtotop at DispId 263 has the same signature, so only the name selects the
		/// direction.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(187)]
		public extern virtual int devmovedrawingtobottom([MarshalAs(UnmanagedType.BStr)] [In] string Alias);

		/// <summary>
		/// A Z follows each X, Y pair, giving six doubles after the Id.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(188)]
		public extern virtual void devgrcmdline3D([MarshalAs(UnmanagedType.BStr)] [In] string Id, [In] double RX1, [In] double RY1, [In] double RZ1, [In] double RX2, [In] double RY2, [In] double RZ2);

		/// <summary>
		/// Alpha, Beta and Gamma go in by value. devgrcmdget3Dview reads the same three back by
		/// ref.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(189)]
		public extern virtual void devgrcmdset3Dview([In] double Alpha, [In] double Beta, [In] double Gamma);

		/// <summary>
		/// The three angles come first, then the origin. devgrcmdset3DUCSNoRegen takes the
		/// identical six doubles.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(190)]
		public extern virtual void devgrcmdset3DUCS([In] double Alpha, [In] double Beta, [In] double Gamma, [In] double XOrig, [In] double YOrig, [In] double ZOrig);

		/// <summary>
		/// All three are ref and are overwritten, so they need values before the call.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(191)]
		public extern virtual void devgrcmdget3Dview(ref double Alpha, ref double Beta, ref double Gamma);

		/// <summary>
		/// It takes six ref doubles in the same order devgrcmdset3DUCS accepts, so the values read
		/// here can be passed back to it directly.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(192)]
		public extern virtual void devgrcmdget3DUCS(ref double Alpha, ref double Beta, ref double Gamma, ref double XOrig, ref double YOrig, ref double ZOrig);

		/// <summary>
		/// Two screen-side doubles go in, and three 3D coordinates come back by reference.
		/// devgrcmdget3Dpoint has the identical signature, so only the member name distinguishes
		/// them at the call site.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(193)]
		public extern virtual int devgrcmdget3Dpointnosnap([In] double x, [In] double y, ref double X3D, ref double Y3D, ref double Z3D);

		/// <summary>
		/// It has the same shape as devgrcmdget3Dpointnosnap, with the two doubles in and three by
		/// ref, and an int result.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(194)]
		public extern virtual int devgrcmdget3Dpoint([In] double x, [In] double y, ref double X3D, ref double Y3D, ref double Z3D);

		/// <summary>
		/// There are twelve arguments, in this order: position, scale and rotation each as X, Y, Z,
		/// with the id and block strings first and attribute values last.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(195)]
		public extern virtual void devgrcmdinsert3D([MarshalAs(UnmanagedType.BStr)] [In] string Id, [MarshalAs(UnmanagedType.BStr)] [In] string BlockName, [In] double RX1, [In] double RY1, [In] double RZ1, [In] double XScale, [In] double YScale, [In] double ZScale, [In] double RotationX, [In] double RotationY, [In] double RotationZ, [MarshalAs(UnmanagedType.BStr)] [In] string AttValues);

		/// <summary>
		/// This is devgrcmdpoint with RZ1 appended.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(196)]
		public extern virtual void devgrcmdpoint3D([MarshalAs(UnmanagedType.BStr)] [In] string Id, [In] double RX1, [In] double RY1, [In] double RZ1);

		/// <summary>
		/// This is devgrcmdvertex with RZ1 appended, and it still takes no Id.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(197)]
		public extern virtual void devgrcmdvertex3D([In] double RX1, [In] double RY1, [In] double RZ1);

		/// <summary>
		/// Nine doubles follow the Id: the centre, then two vectors, each as X, Y, Z.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(198)]
		public extern virtual void devgrcmdellipse3D([MarshalAs(UnmanagedType.BStr)] [In] string Id, [In] double CX1, [In] double CY1, [In] double CZ1, [In] double VX1, [In] double VY1, [In] double VZ1, [In] double VX2, [In] double VY2, [In] double VZ2);

		/// <summary>
		/// This is devgrcmdarc with CZ1 inserted after CY1, so Radius moves one position to the
		/// right.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(199)]
		public extern virtual void devgrcmdarc3D([MarshalAs(UnmanagedType.BStr)] [In] string Id, [In] double CX1, [In] double CY1, [In] double CZ1, [In] double Radius, [In] double StartAngle, [In] double EndAngle);

		/// <summary>
		/// Three angle doubles replace devgrcmdtext's single Angle, and Z is added after the
		/// position, so arguments written for 2D do not line up.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(200)]
		public extern virtual void devgrcmdtext3D([MarshalAs(UnmanagedType.BStr)] [In] string Id, [In] double RX1, [In] double RY1, [In] double RZ1, [MarshalAs(UnmanagedType.BStr)] [In] string Just, [In] double Height, [In] double Width, [In] double AngleX, [In] double AngleY, [In] double AngleZ, [MarshalAs(UnmanagedType.BStr)] [In] string Text);

		/// <summary>
		/// This is the 3D form of devgrcmdattdef, with the same layout as devgrcmdtext3D and
		/// AttName at the end.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(201)]
		public extern virtual void devgrcmdattdef3D([MarshalAs(UnmanagedType.BStr)] [In] string Id, [In] double RX1, [In] double RY1, [In] double RZ1, [MarshalAs(UnmanagedType.BStr)] [In] string Just, [In] double Height, [In] double Width, [In] double AngleX, [In] double AngleY, [In] double AngleZ, [MarshalAs(UnmanagedType.BStr)] [In] string AttName);

		/// <summary>
		/// An int comes back. devundocount also returns an int for the same undo state.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(202)]
		public extern virtual int devundo();

		/// <summary>
		/// No arguments and an int result.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(203)]
		public extern virtual int devaddundogroup();

		/// <summary>
		/// The count is an int read from the COM object at call time.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(204)]
		public extern virtual int devundocount();

		/// <summary>
		/// It returns an int area. deviscurdbcareavalid checks the current area, and
		/// devisdbcareavalid checks any int area passed to it.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(205)]
		public extern virtual int devgetcurdbcarea();

		/// <summary>
		/// Sixteen parameters in a fixed order: area bounds, area point, node point, aperture, then
		/// line type, width and RGB. devgrcmdsetsnapgrid repeats the first eleven without the
		/// drawing options.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(206)]
		public extern virtual void devgrcmdsetgrid([In] double AreaMinX, [In] double AreaMinY, [In] double AreaMaxX, [In] double AreaMaxY, [In] double AreaPtX, [In] double AreaPtY, [In] double AreaPtZ, [In] double NodePtX, [In] double NodePtY, [In] double ApertureX, [In] double ApertureY, [In] int GridLType, [In] int GridLWidth, [In] int GridRed, [In] int GridGreen, [In] int GridBlue);

		/// <summary>
		/// AngX, AngY and AngZ are doubles by value. devgrcmdsetsnapangles has the identical
		/// signature.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(207)]
		public extern virtual void devgrcmdsetgridangles([In] double AngX, [In] double AngY, [In] double AngZ);

		/// <summary>
		/// Mode comes before Regen, and both are ints.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(208)]
		public extern virtual void devgrcmdgrid([In] int Mode, [In] int Regen);

		/// <summary>
		/// It takes the first eleven doubles of devgrcmdsetgrid and stops before the int drawing
		/// options.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(209)]
		public extern virtual void devgrcmdsetsnapgrid([In] double AreaMinX, [In] double AreaMinY, [In] double AreaMaxX, [In] double AreaMaxY, [In] double AreaPtX, [In] double AreaPtY, [In] double AreaPtZ, [In] double NodePtX, [In] double NodePtY, [In] double ApertureX, [In] double ApertureY);

		/// <summary>
		/// SnapType comes before PointType, and both are ints.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(210)]
		public extern virtual void devgrcmdsnap([In] int SnapType, [In] int PointType);

		/// <summary>
		/// Its signature is identical to devadddrawing, including the IDispatch Properties.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(211)]
		public extern virtual void devaddsnapdrawing([MarshalAs(UnmanagedType.BStr)] [In] string Type, [MarshalAs(UnmanagedType.BStr)] [In] string Source, [MarshalAs(UnmanagedType.BStr)] [In] string Alias, [MarshalAs(UnmanagedType.IDispatch)] [In] object Properties);

		/// <summary>
		/// Alias and an int OnOff go in, and nothing is returned.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(212)]
		public extern virtual void devonoffsnapdrawing([MarshalAs(UnmanagedType.BStr)] [In] string Alias, [In] int OnOff);

		/// <summary>
		/// Area comes first, then Alias, which is the reverse of devaddsnapdrawing, where Alias is
		/// third.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(213)]
		public extern virtual void devaddsnapgrdb([In] int Area, [MarshalAs(UnmanagedType.BStr)] [In] string Alias);

		/// <summary>
		/// Only the Alias string is passed.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(214)]
		public extern virtual void devclearsnap([MarshalAs(UnmanagedType.BStr)] [In] string Alias);

		/// <summary>
		/// Both steps are doubles. devsetzoom takes a single double step with two ints instead.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(215)]
		public extern virtual void devsetzoomex([In] double ScrollZoomStep, [In] double QuickZoomStep);

		/// <summary>
		/// The count is returned as an int.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(216)]
		public extern virtual int devgetzoomundocount();

		/// <summary>
		/// These are 16-bit short parameters, unlike most flags here, which are int. Callers
		/// passing int values need a cast.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(217)]
		public extern virtual void devselectonoff([In] short OnOff, [In] short SelMode, [In] short Clear);

		/// <summary>
		/// hColor is one int by value.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(218)]
		public extern virtual void devgrcmdhcolorset([In] int hColor);

		/// <summary>
		/// No arguments and no result.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(219)]
		public extern virtual void devclearselection();

		/// <summary>
		/// pIDList and pAreaList marshal as VARIANTs through UnmanagedType.Struct, and count comes
		/// back by reference. What the VARIANTs hold on return is decided by the callee and should
		/// be checked before it is cast. devgetcopiedids and devgetpastedids use the same shape.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(220)]
		public extern virtual void devgetselectedids(ref int count, [MarshalAs(UnmanagedType.Struct)] ref object pIDList, [MarshalAs(UnmanagedType.Struct)] ref object pAreaList);

		/// <summary>
		/// The count comes back as an int. devgetselectedids also returns a count, through its ref
		/// int.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(221)]
		public extern virtual int devgetselectedcount();

		/// <summary>
		/// The Id comes before DBCArea. devsetselected puts an int Selected before the same pair.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(222)]
		public extern virtual int devisselected([MarshalAs(UnmanagedType.BStr)] [In] string Id, [In] int DBCArea);

		/// <summary>
		/// cut is an int. devcopyentitiesbasept takes the same int followed by a base point of
		/// three doubles.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(223)]
		public extern virtual int devcopyentities([In] int cut);

		/// <summary>
		/// The count comes back as an int.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(224)]
		public extern virtual int devgetcopiedcount();

		/// <summary>
		/// No arguments and no result.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(225)]
		public extern virtual void devclearcopy();

		/// <summary>
		/// multiple is one int by value.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(226)]
		public extern virtual void devpasteentities([In] int multiple);

		/// <summary>
		/// It follows the int OnOff pattern of the other on/off members.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(227)]
		public extern virtual void devcopypasteonoff([In] int OnOff);

		/// <summary>
		/// Same int OnOff pattern, under DispId 228.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(228)]
		public extern virtual void devcontextmenuonoff([In] int OnOff);

		/// <summary>
		/// The int cut comes first, then VX, VY and VZ doubles, with an int result.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(229)]
		public extern virtual int devcopyentitiesbasept([In] int cut, [In] double VX, [In] double VY, [In] double VZ);

		/// <summary>
		/// This is the reverse shape of devgrcmdget3Dpoint: three doubles go in, two ref doubles
		/// come out, and the return type is void.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(230)]
		public extern virtual void devgrcmdget2Dpoint([In] double X3D, [In] double Y3D, [In] double Z3D, ref double x, ref double y);

		/// <summary>
		/// Six doubles give the min and max corners, then three ints give the floor colour.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(231)]
		public extern virtual void devgrcmdsetspacebounds([In] double MinX, [In] double MinY, [In] double MinZ, [In] double MaxX, [In] double MaxY, [In] double MaxZ, [In] int FloorRed, [In] int FloorGreen, [In] int FloorBlue);

		/// <summary>
		/// Area is an int by value. devclearundoarea takes the same parameter.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(232)]
		public extern virtual void devaddundoarea([In] int Area);

		/// <summary>
		/// It has the same signature as devaddundoarea under a different DispId.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(233)]
		public extern virtual void devclearundoarea([In] int Area);

		/// <summary>
		/// No arguments and no result.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(234)]
		public extern virtual void devclearzoomundo();

		/// <summary>
		/// Nine ints form three RGB triples in DBC, background, grid order. All are ints, so a
		/// shifted triple compiles.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(235)]
		public extern virtual void devgrcmdosnapcolorset([In] int DBCRed, [In] int DBCGreen, [In] int DBCBlue, [In] int BKRed, [In] int BKGreen, [In] int BKBlue, [In] int GridRed, [In] int GridGreen, [In] int GridBlue);

		/// <summary>
		/// The one parameter is a ref int. The caller's variable needs a value before the call and
		/// may be overwritten.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(236)]
		public extern virtual void devgetaperture(ref int Aperture);

		/// <summary>
		/// EntID is a BSTR passed by reference. The callee may replace the string, and the
		/// marshaler then hands back a new managed string.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(237)]
		public extern virtual int devgrcmdgetOsnapEntity([MarshalAs(UnmanagedType.BStr)] ref string EntID, ref int EntArea, ref int SnapWhat, ref int SnapType);

		/// <summary>
		/// Selected comes before the Id and DBCArea, and the result is an int.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(238)]
		public extern virtual int devsetselected([In] int Selected, [MarshalAs(UnmanagedType.BStr)] [In] string Id, [In] int DBCArea);

		/// <summary>
		/// No arguments and no result.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(239)]
		public extern virtual void devdelentities();

		/// <summary>
		/// Same int OnOff pattern as devzoomonoff.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(240)]
		public extern virtual void devpanonoff([In] int OnOff);

		/// <summary>
		/// Same int OnOff pattern, under DispId 241.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(241)]
		public extern virtual void devdynzoomonoff([In] int OnOff);

		/// <summary>
		/// This is devgrcmdcircle with RZ1 inserted before Radius.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(242)]
		public extern virtual void devgrcmdcircle3D([MarshalAs(UnmanagedType.BStr)] [In] string Id, [In] double RX1, [In] double RY1, [In] double RZ1, [In] double Radius);

		/// <summary>
		/// PointType is one int by value.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(243)]
		public extern virtual void devsetsnapload([In] int PointType);

		/// <summary>
		/// This is devgrcmdvertexnew with RZ1 inserted before Flag.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(244)]
		public extern virtual void devgrcmdvertex3Dnew([In] double RX1, [In] double RY1, [In] double RZ1, [In] int Flag);

		/// <summary>
		/// The int Mode comes first, then a double pair.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(245)]
		public extern virtual void devquickzoom([In] int Mode, [In] double PtX, [In] double PtY);

		/// <summary>
		/// No arguments and no result.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(246)]
		public extern virtual void devgrcmdcanceloperation();

		/// <summary>
		/// Enable is a 16-bit short. An int literal such as 1 converts implicitly because it is an
		/// in-range constant, but an int variable needs a cast, and (short)70000 keeps only the low
		/// 16 bits, giving 4464.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(247)]
		public extern virtual void devgrcmdguideline([In] short Enable);

		/// <summary>
		/// Five ints: line type, width, then red, green and blue.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(248)]
		public extern virtual void devgrcmdguidelineoptions([In] int LineType, [In] int LineWidth, [In] int LineRed, [In] int LineGreen, [In] int LineBlue);

		/// <summary>
		/// The length comes back directly as a double.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(249)]
		public extern virtual double devgrcmdguidelinelength();

		/// <summary>
		/// Enable is an int here. devgrcmdsetorthoex adds an int WhatCoord after it.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(250)]
		public extern virtual void devgrcmdsetortho([In] int Enable);

		/// <summary>
		/// Three base-point doubles and an int flag go in, with an int result. Rotate, stretch and
		/// mirror share this exact signature.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(251)]
		public extern virtual int devgrcmdmoveentities([In] double BaseX, [In] double BaseY, [In] double BaseZ, [In] int ShowGuideLine);

		/// <summary>
		/// Its signature is identical to devgrcmdmoveentities, so only the name and DispId select
		/// the operation.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(252)]
		public extern virtual int devgrcmdrotateentities([In] double BaseX, [In] double BaseY, [In] double BaseZ, [In] int ShowGuideLine);

		/// <summary>
		/// Same shape again, under DispId 253.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(253)]
		public extern virtual int devgrcmdstretchentities([In] double BaseX, [In] double BaseY, [In] double BaseZ, [In] int ShowGuideLine);

		/// <summary>
		/// Same shape, under DispId 254.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(254)]
		public extern virtual int devgrcmdmirrorentities([In] double BaseX, [In] double BaseY, [In] double BaseZ, [In] int ShowGuideLine);

		/// <summary>
		/// SnapCoords is a short, so int variables need a cast here, although the result is an int.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(255)]
		public extern virtual int devgrcmdsetsnapcoords([In] short SnapCoords);

		/// <summary>
		/// Three doubles go in and an int comes back.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(256)]
		public extern virtual int devgrcmdendoperation([In] double RX1, [In] double RY1, [In] double RZ1);

		/// <summary>
		/// Enable is a short, as in devgrcmdguideline, and follows the same casting rule for int
		/// variables.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(257)]
		public extern virtual void devgrcmd3Daxes([In] short Enable);

		/// <summary>
		/// FollowUCS is a short and the nine that follow are ints. Only the first argument needs a
		/// cast when built from an int variable.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(258)]
		public extern virtual void devgrcmd3Daxesoptions([In] short FollowUCS, [In] int LineType, [In] int LineWidth, [In] int LineRed, [In] int LineGreen, [In] int LineBlue, [In] int AxesLength, [In] int LabelDist, [In] int ArrowLength, [In] int ArrowWidth);

		/// <summary>
		/// Area is an int, and the result is an int.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(259)]
		public extern virtual int devaddsearcharea([In] int Area);

		/// <summary>
		/// It has the same signature as devaddsearcharea.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(260)]
		public extern virtual int devremovesearcharea([In] int Area);

		/// <summary>
		/// No arguments and an int result.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(261)]
		public extern virtual int devselectall();

		/// <summary>
		/// Show is a short, so an int variable needs a cast.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(262)]
		public extern virtual void devshowcrosspointer([In] short Show);

		/// <summary>
		/// The mirror of devmovedrawingtobottom: same parameters, DispId 263.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(263)]
		public extern virtual int devmovedrawingtotop([MarshalAs(UnmanagedType.BStr)] [In] string Alias);

		/// <summary>
		/// It takes no FileID, unlike devgrgetversion, and returns a managed string converted from
		/// the BSTR.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(264)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public extern virtual string devgetversion();

		/// <summary>
		/// It reads back a value by the same parameter string that devconfig writes.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(265)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public extern virtual string devgetconfig([MarshalAs(UnmanagedType.BStr)] [In] string parameter);

		/// <summary>
		/// Six doubles give two clip corners, each as X, Y, Z, after the Alias.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(266)]
		public extern virtual void devclipsnapdrawing([MarshalAs(UnmanagedType.BStr)] [In] string Alias, [In] double ClipX1, [In] double ClipY1, [In] double ClipZ1, [In] double ClipX2, [In] double ClipY2, [In] double ClipZ2);

		/// <summary>
		/// The error code is returned through pErrorCode, and the message through the BSTR return
		/// value.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(267)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public extern virtual string devgetlasterror(ref int pErrorCode);

		/// <summary>
		/// The window handle comes back as a 32-bit int, not IntPtr. devgetdisplayhbitmap returns a
		/// handle the same way.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(268)]
		public extern virtual int devgetgraphichwnd();

		/// <summary>
		/// The field value comes back directly as a double, while devgetfield returns a string for
		/// the same FieldName.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(269)]
		public extern virtual double devgetfielddouble([MarshalAs(UnmanagedType.BStr)] [In] string FieldName);

		/// <summary>
		/// The handle comes back as an int. Code that needs an IntPtr must wrap it, for example new
		/// IntPtr(value).
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(270)]
		public extern virtual int devgetdisplayhbitmap();

		/// <summary>
		/// The Alias goes in and an int comes back, the same type devcalibdrawing takes as
		/// lpCalibData.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(271)]
		public extern virtual int devgetcalibdrawing([MarshalAs(UnmanagedType.BStr)] [In] string Alias);

		/// <summary>
		/// The base-point doubles go in. devgrcmdgetguidelineorig reads an origin back by ref.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(272)]
		public extern virtual int devgrcmdguidelineorig([In] double BaseX, [In] double BaseY, [In] double BaseZ);

		/// <summary>
		/// Both ref object parameters must be variables declared as object exactly, because C# ref
		/// arguments cannot be typed more narrowly, such as an array.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(273)]
		public extern virtual void devgetcopiedids(ref int count, [MarshalAs(UnmanagedType.Struct)] ref object pIDList, [MarshalAs(UnmanagedType.Struct)] ref object pAreaList);

		/// <summary>
		/// Same shape and rules as devgetcopiedids and devgetselectedids.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(274)]
		public extern virtual void devgetpastedids(ref int count, [MarshalAs(UnmanagedType.Struct)] ref object pIDList, [MarshalAs(UnmanagedType.Struct)] ref object pAreaList);

		/// <summary>
		/// KeyCode is one int by value.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(275)]
		public extern virtual void devsetunselectkeycode([In] int KeyCode);

		/// <summary>
		/// The three origin doubles go in. devgrcmdget3Dvieworig reads them back by ref.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(276)]
		public extern virtual void devgrcmdset3Dvieworig([In] double XOrig, [In] double YOrig, [In] double ZOrig);

		/// <summary>
		/// All three are ref and are overwritten, so they need values before the call.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(277)]
		public extern virtual void devgrcmdget3Dvieworig(ref double XOrig, ref double YOrig, ref double ZOrig);

		/// <summary>
		/// The format goes as one BSTR.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(278)]
		public extern virtual void devsetmeasureformat([MarshalAs(UnmanagedType.BStr)] [In] string MeasureFormat);

		/// <summary>
		/// Show is a short, so an int variable needs a cast.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(279)]
		public extern virtual void devshowmeasure([In] short Show);

		/// <summary>
		/// It has the same signature as devgetpointnow: two ref doubles and an int result.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(280)]
		public extern virtual int devgetpointnowsnap(ref double ValX, ref double ValY);

		/// <summary>
		/// Same three-double shape as devgrcmdsetgridangles.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(281)]
		public extern virtual void devgrcmdsetsnapangles([In] double AngX, [In] double AngY, [In] double AngZ);

		/// <summary>
		/// This is devgrcmdsetortho with WhatCoord added as a second int.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(282)]
		public extern virtual void devgrcmdsetorthoex([In] int Enable, [In] int WhatCoord);

		/// <summary>
		/// This is devappendblank with an Id string added.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(283)]
		public extern virtual void devappendblankid([MarshalAs(UnmanagedType.BStr)] [In] string Id);

		/// <summary>
		/// One Id string and no result.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(284)]
		public extern virtual void devremovesnapentity([MarshalAs(UnmanagedType.BStr)] [In] string Id);

		/// <summary>
		/// It returns a string for a FieldName, the same shape as devgetfield but with its own
		/// DispId, 285.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(285)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public extern virtual string devgetfieldstr([MarshalAs(UnmanagedType.BStr)] [In] string FieldName);

		/// <summary>
		/// Three ref doubles come back, and the call also returns an int.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(286)]
		public extern virtual int devgrcmdgetguidelineorig(ref double XOrig, ref double YOrig, ref double ZOrig);

		/// <summary>
		/// The six doubles are identical to devgrcmdset3DUCS and in the same order.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(287)]
		public extern virtual void devgrcmdset3DUCSNoRegen([In] double Alpha, [In] double Beta, [In] double Gamma, [In] double XOrig, [In] double YOrig, [In] double ZOrig);

		/// <summary>
		/// This is devsetselected plus doRegen. The two members have different DispIds, so they
		/// cannot be swapped in late-bound calls.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(288)]
		public extern virtual int devsetselectedex([In] int Selected, [MarshalAs(UnmanagedType.BStr)] [In] string Id, [In] int DBCArea, [In] int doRegen);

		/// <summary>
		/// No arguments. devsetupdatescreenselection takes an int mode instead.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(289)]
		public extern virtual void devupdatescreenselection();

		/// <summary>
		/// Symbol is one int by value.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(290)]
		public extern virtual void devgrcmdsetsnapgridsymbol([In] int Symbol);

		/// <summary>
		/// No arguments and an int result.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(291)]
		public extern virtual int deviscurdbcareavalid();

		/// <summary>
		/// Area is an int, the same type devgetcurdbcarea returns.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(292)]
		public extern virtual int devisdbcareavalid([In] int Area);

		/// <summary>
		/// This is the last DispId, 293. New members must take numbers not used above, to keep
		/// existing late-bound callers valid.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[DispId(293)]
		public extern virtual void devsetupdatescreenselection([In] int updatemode);
	}
}
