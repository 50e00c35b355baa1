/*
 * Declares managed wrappers for the creatable classes of a COM component, along with the enums and
 * the rectangle struct that cross its boundary. Each class carries ComImport and a class Guid, so
 * calling new on it asks COM to create that object. Each extern InternalCall member has no managed
 * body: the runtime routes the call to the matching member of the COM object. Strings cross as
 * BSTRs, objects cross as interface pointers, and ref parameters come back holding whatever the
 * component writes. DecView4Class raises the events, and its Layers and Drawing properties hand
 * back further interface objects.
 */
namespace RenvoTia
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using stdole;

    /// <summary>
    /// The Guid is the class id that COM looks up when the object is created, so it must stay as it
    /// is. ClassInterface None stops the runtime from building a class interface of its own, so
    /// callers reach the object only through IAttributeTableObject and AttributeTableObject.
    /// </summary>
    [ComImport, Guid("59D3CF00-5976-4D05-97D9-748417F0133C"), TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ClassInterface(ClassInterfaceType.None)]
    public class AttributeTableObjectClass : IAttributeTableObject, AttributeTableObject
    {
        /// <summary>
        /// The returned interface pointer is wrapped as an AttrFieldObject; the DispId must match
        /// the component's dispatch id because late-bound callers invoke members by that number.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(8)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AttrFieldObject GetField([In] int index);
        /// <summary>
        /// OpenTableQuery and CloseTableQuery take no arguments and return nothing, so any state
        /// between them lives inside the COM object.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(12)]
        public virtual extern void OpenTableQuery();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(13)]
        public virtual extern void CloseTableQuery();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(14)]
        public virtual extern bool GotoFeature([In] int featureid, [In] bool relative);
        /// <summary>
        /// The enum crosses as its integer value and the two colours cross as plain ints; the field
        /// name is converted to a BSTR for the call.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(15)]
        public virtual extern void CalculateThemes([In, MarshalAs(UnmanagedType.BStr)] string field, [In] ThemeCalculationMethods thememethod, [In] int rangecount, [In] int colour1, [In] int colour2);
        /// <summary>
        /// Field values are looked up by name, one typed getter per result type; the name string is
        /// marshalled as a BSTR on the way in.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x12)]
        public virtual extern double GetFieldDoubleValue([In, MarshalAs(UnmanagedType.BStr)] string field);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x13)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetFieldStringValue([In, MarshalAs(UnmanagedType.BStr)] string field);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x17)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern StyleObject GetFeatureThemeStyle([In] int layerindex, [In] int featureid);
        /// <summary>
        /// Returns an int to the caller; partialKey is passed through as a boolean flag.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x18)]
        public virtual extern int FindFeature([In, MarshalAs(UnmanagedType.BStr)] string field, [In, MarshalAs(UnmanagedType.BStr)] string Value, [In] bool partialKey);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x19)]
        public virtual extern void ClearFields();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x1a)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern AttrFieldObject AppendField();
        /// <summary>
        /// Takes the field as an interface pointer, so an object from GetField or AppendField can
        /// be handed back with an index.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x1b)]
        public virtual extern void UpdateField([In] int index, [In, MarshalAs(UnmanagedType.Interface)] AttrFieldObject field);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x1c)]
        public virtual extern bool CreateDBFTable([In, MarshalAs(UnmanagedType.BStr)] string dbfname);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x1d)]
        public virtual extern void ReleaseObjects();
        /// <summary>
        /// The getter and setter share dispatch id 0x1e; COM tells them apart by invoke kind
        /// (property get or put), not by id.
        /// </summary>
        [DispId(0x1e)]
        public virtual extern string TableQuery { [return: MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.InternalCall), DispId(0x1e)] get; [param: In, MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.InternalCall), DispId(0x1e)] set; }
    }

    /// <summary>
    /// Same wrapper pattern as AttributeTableObjectClass: the Guid is the creation id and
    /// ClassInterface None exposes only the listed interfaces.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None), ComImport, Guid("958EC1A7-05F3-4D1A-9886-CB760BFE26BA")]
    public class ChartObjectClass : IChartObject, ChartObject
    {
        /// <summary>
        /// Every ref argument is In and Out, so the caller's current values are sent and then
        /// replaced by what the component writes, including the StyleObject reference.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(4)]
        public virtual extern void GetField([In] int index, [Out, MarshalAs(UnmanagedType.BStr), In] ref string FieldName, [Out, MarshalAs(UnmanagedType.BStr), In] ref string FieldLabel, [MarshalAs(UnmanagedType.Interface), In, Out] ref StyleObject style);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(5)]
        public virtual extern void UpdateField([In] int index, [In, MarshalAs(UnmanagedType.BStr)] string FieldName, [In, MarshalAs(UnmanagedType.BStr)] string FieldLabel, [In, MarshalAs(UnmanagedType.Interface)] StyleObject style);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(6)]
        public virtual extern void ReleaseObjects();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(8)]
        public virtual extern void SetValue([In] int index, [In] double Value);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(10)]
        public virtual extern void Draw([In] int ix, [In] int iy);
    }

    /// <summary>
    /// No explicit values are given, so ctPie is 0 and ctBar is 1; they cross COM as integers, so
    /// reordering the members would change what the component receives.
    /// </summary>
    [Guid("F8B91D24-1E16-4EE5-9070-855A0141603E")]
    public enum ChartTypes
    {
        ctPie,
        ctBar
    }

    [Guid("F1479961-ECF7-441B-87A1-FECEF00A33E0")]
    public enum CoordinateTypes
    {
        ctLatLong,
        ctXY
    }

    /// <summary>
    /// The values run from 0 (ctDefault) to 5 (ctIndicate) in declaration order. SetCursor passes
    /// them as integers.
    /// </summary>
    [Guid("D64777DC-18E1-4D54-A2A4-ACA606DD09AD")]
    public enum CursorTypes
    {
        ctDefault,
        ctHourGlass,
        ctZoomIn,
        ctZoomOut,
        ctPan,
        ctIndicate
    }

    /// <summary>
    /// ComSourceInterfaces takes a list of source interface names separated by nulls, which is why
    /// the name ends in \0\0. Implementing IDecView4Events_Event is what links the managed events
    /// below to that source interface.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), Guid("A5733BD5-964A-4F3B-84C0-311D67E5E79E"), TypeLibType(34), ComImport, ComSourceInterfaces("RenvoTia.IDecView4Events\0\0")]
    public class DecView4Class : IDecView4, DecView4, IDecView4Events_Event
    {
        /// <summary>
        /// -512 is the standard dispatch id for a Font property. get_, let_ and set_ are its three
        /// accessors: let assigns the value directly, and set passes it by reference.
        /// </summary>
        [DispId(-512), MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        [return: MarshalAs(UnmanagedType.Interface), ComAliasName("stdole.IFontDisp")]
        public virtual extern IFontDisp get_Font();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(-512), SpecialName]
        public virtual extern void let_Font([In, MarshalAs(UnmanagedType.Interface), ComAliasName("stdole.IFontDisp")] IFontDisp Value);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(-512), SpecialName]
        public virtual extern void set_Font([MarshalAs(UnmanagedType.Interface), In, ComAliasName("stdole.IFontDisp")] ref IFontDisp Value);
        /// <summary>
        /// -552 is the standard dispatch id for AboutBox.
        /// </summary>
        [DispId(-552), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void AboutBox();
        [DispId(0x11), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void ResizeOCX();
        [DispId(0x13), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void FreeMemory();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(20)]
        public virtual extern void ShowErrorDialogs();
        [DispId(0x18), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void SetCursor([In] CursorTypes ct);
        /// <summary>
        /// Read-only: only a getter is declared, and it returns the component's layer collection as
        /// an interface.
        /// </summary>
        [DispId(1)]
        public virtual extern LayerCollection Layers { [return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall), DispId(1)] get; }
        [DispId(2)]
        public virtual extern DrawingObject Drawing { [return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall), DispId(2)] get; }
        /// <summary>
        /// Adding a handler with += subscribes through IDecView4Events_Event, and the handler runs
        /// when the component fires the matching event.
        /// </summary>
        public virtual extern event IDecView4Events_OnPolygonCompletedEventHandler OnPolygonCompleted;
        public virtual extern event IDecView4Events_OnDistanceMeasuredEventHandler OnDistanceMeasured;
        public virtual extern event IDecView4Events_OnFeatureIndicatedEventHandler OnFeatureIndicated;
        public virtual extern event IDecView4Events_OnViewChangedEventHandler OnViewChanged;
        public virtual extern event IDecView4Events_OnShouldRedrawEventHandler OnShouldRedraw;
        public virtual extern event IDecView4Events_OnRightClickedEventHandler OnRightClicked;
        public virtual extern event IDecView4Events_OnCursorMovedEventHandler OnCursorMoved;
        public virtual extern event IDecView4Events_OnLeftButtonUpEventHandler OnLeftButtonUp;
        public virtual extern event IDecView4Events_OnLeftButtonDownEventHandler OnLeftButtonDown;
        public virtual extern event IDecView4Events_OnPaintEventHandler OnPaint;
        public virtual extern event IDecView4Events_OnKeyPressEventHandler OnKeyPress;
        public virtual extern event IDecView4Events_OnDeactivateEventHandler OnDeactivate;
        public virtual extern event IDecView4Events_OnDestroyEventHandler OnDestroy;
        public virtual extern event IDecView4Events_OnDblClickEventHandler OnDblClick;
        public virtual extern event IDecView4Events_OnCreateEventHandler OnCreate;
        public virtual extern event IDecView4Events_OnClickEventHandler OnClick;
        public virtual extern event IDecView4Events_OnActivateEventHandler OnActivate;
    }

    /// <summary>
    /// The Guid is the creation id; ClassInterface None exposes only IDrawingObject and
    /// DrawingObject.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None), Guid("0A9B1676-D893-45DF-B6E6-A989FBFEA685"), ComImport]
    public class DrawingObjectClass : IDrawingObject, DrawingObject
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(5)]
        public virtual extern void Redraw();
        [DispId(6), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void PrintDrawing([In] PrintOrientations orientation, [In] double scale);
        [DispId(7), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void ZoomAll();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(8)]
        public virtual extern void ZoomIn();
        [DispId(9), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void ZoomOut();
        [DispId(10), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void ZoomPrevious();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(11)]
        public virtual extern void Pan();
        [DispId(0x10), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void CancelClipping();
        [DispId(0x13), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void ClearDrawing();
        /// <summary>
        /// All four refs are In and Out, so callers must pass assignable variables, which the
        /// component overwrites with the box corners.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(3)]
        public virtual extern void GetGlobalBox([In, Out] ref double x1, [In, Out] ref double y1, [In, Out] ref double x2, [In, Out] ref double y2);
        /// <summary>
        /// Counterpart of GetGlobalBox, taking the same x1, y1, x2, y2 order by value.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(4)]
        public virtual extern void SetGlobalBox([In] double x1, [In] double y1, [In] double x2, [In] double y2);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x18)]
        public virtual extern void NotifyLeftup();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x1a)]
        public virtual extern void CloseDrawing();
        /// <summary>
        /// The signature matches FrameObjectClass.SetupDevice, with pixel width and height passed
        /// as ints.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x1d)]
        public virtual extern void SetupDevice([In] int width, [In] int height);
        [DispId(0x21), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void SetCursorMoved([In] int ix, [In] int iy);
        [DispId(0x26), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void MeasureDistance();
        [DispId(0x27), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void CancelOperation();
        [DispId(40), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void CopyToClipboard();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x2a)]
        public virtual extern void SaveAsBitmap([In, MarshalAs(UnmanagedType.BStr)] string bmpfile);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x2b)]
        public virtual extern void SaveAsJPEG([MarshalAs(UnmanagedType.BStr), In] string jpegFile);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x2c)]
        public virtual extern void PrintSetup();
        /// <summary>
        /// Uses the same four-ref, x1 y1 x2 y2 pattern as GetGlobalBox; SetCurrentView below takes
        /// the same order by value.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x2d)]
        public virtual extern void GetCurrentView([In, Out] ref double x1, [Out, In] ref double y1, [In, Out] ref double x2, [In, Out] ref double y2);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x2e)]
        public virtual extern void SetCurrentView([In] double x1, [In] double y1, [In] double x2, [In] double y2);
        [DispId(0x29), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void ZoomBox([In] double x1, [In] double y1, [In] double x2, [In] double y2);
        /// <summary>
        /// Integer screen positions go in, and the two double refs come back holding the
        /// coordinates the component computes.
        /// </summary>
        [DispId(0x31), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void ScreenToCoordinate([In] int screenX, [In] int screenY, [In, Out] ref double coordX, [In, Out] ref double coordY);
        [DispId(0x3b), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void CoordinateToScreen([In] double coordX, [In] double coordY, [In] ref int screenX, [In] ref int screenY);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(60)]
        public virtual extern void IndicatePolygon();
        /// <summary>
        /// Pairs with GetIndicatedPolyPoint: read the count, then read the points one by one by
        /// index.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x3e)]
        public virtual extern int GetIndicatedPolyCount();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x3f)]
        public virtual extern void GetIndicatedPolyPoint([In] int index, [In] ref double x, [In] ref double y);
    }

    /// <summary>
    /// The values are explicit and out of order, so ftLine is 3 even though it is listed last.
    /// Casting 2 or 4 to this enum gives a value with no name.
    /// </summary>
    [Guid("08CF497D-067C-4484-92FE-9502C701A92F")]
    public enum FeatureTypes
    {
        ftPoint = 1,
        ftRectangle = 5,
        ftLine = 3
    }

    /// <summary>
    /// Sequential layout keeps x1, y1, x2, y2 in declaration order, four doubles in 32 bytes.
    /// Pack=4 caps field alignment at 4 bytes when the struct sits inside unmanaged memory.
    /// </summary>
    [StructLayout(LayoutKind.Sequential, Pack=4), Guid("55733730-B9D8-4386-AA5B-09F8DB957FC7")]
    public struct DVRectangle
    {
        public double x1;
        public double y1;
        public double x2;
        public double y2;
    }

    /// <summary>
    /// Same wrapper pattern: the Guid is the creation id, and members are reachable only through
    /// IFrameObject and FrameObject.
    /// </summary>
    [ComImport, Guid("798210AF-6732-46C4-9B64-DA47E21AB9E4"), TypeLibType(TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None)]
    public class FrameObjectClass : IFrameObject, FrameObject
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(5)]
        public virtual extern void SetupDevice([In] int width, [In] int height);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(6)]
        public virtual extern void DrawFrame();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(7)]
        public virtual extern void ClipToFrame();
        /// <summary>
        /// Takes integer x and y and returns the component's answer as a bool.
        /// </summary>
        [DispId(12), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool IsWithinFrame([In] int x, [In] int y);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(13)]
        public virtual extern void ReleaseObjects();
    }
}
