/*
 * Declares the COM interfaces through which managed code drives a map control and its layer,
 * drawing and attribute-table objects, with the runtime forwarding each InternalCall member to the
 * COM object behind a runtime callable wrapper. Unprefixed interfaces such as DrawingObject derive
 * from an I-prefixed interface with the same Guid, so both names ask the object for one IID.
 * Control runs from DecView4: Layers yields a LayerCollection that hands out LayerObject
 * references and takes them back, and Drawing yields a DrawingObject for redraw and zoom calls.
 * Strings cross as BSTR and object results as interface pointers.
 */
namespace RenvoTia
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Default interface of the map control: its layers, its drawing and the call that fits the
    /// drawing to the control's size. DispIds must stay those of DecView4Class.
    /// </summary>
    [ComImport, Guid("57706589-C152-401C-B9DA-968821BECB38"), TypeLibType(4160)]
    public interface IDecView4
    {
        /// <summary>
        /// Get-only; the interface pointer it returns is wrapped for managed use and is the route
        /// to AddLayer and UpdateLayer.
        /// </summary>
        [DispId(1)]
        LayerCollection Layers { [return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall), DispId(1)] get; }
        /// <summary>
        /// Get-only; the DrawingObject returned here is the target of Redraw, the zoom calls and
        /// Pan.
        /// </summary>
        [DispId(2)]
        DrawingObject Drawing { [return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall), DispId(2)] get; }
        /// <summary>
        /// 0x11 is DispId 17; it takes and returns nothing, so its effect shows only in the
        /// control.
        /// </summary>
        [DispId(0x11), MethodImpl(MethodImplOptions.InternalCall)]
        void ResizeOCX();
    }

    /// <summary>
    /// Coclass interface of the map control: IDecView4 with the control's events.
    /// </summary>
    [ComImport, Guid("57706589-C152-401C-B9DA-968821BECB38")]
    public interface DecView4 : IDecView4, IDecView4Events_Event
    {
    }

    /// <summary>
    /// The control's layers, by index in the order AddLayer created them. A layer returned by
    /// AddLayer is changed on the caller's side and written back with UpdateLayer at its index.
    /// </summary>
    [ComImport, Guid("3FF4B072-99AF-4393-ABF0-E92EF7BEB5C4"), TypeLibType(4160)]
    public interface ILayerCollection
    {
        /// <summary>
        /// Takes no arguments, so the new layer starts with whatever settings the COM side gives
        /// it.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1)]
        [return: MarshalAs(UnmanagedType.Interface)]
        LayerObject AddLayer();
        /// <summary>
        /// Both parameters are inbound only; the layer crosses as an interface pointer rather than
        /// a copy of its settings.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(2)]
        void UpdateLayer([In] int index, [In, MarshalAs(UnmanagedType.Interface)] LayerObject layer);
    }

    /// <summary>
    /// Adds no members; it shares ILayerCollection's Guid, so casting between the two names needs
    /// no new IID.
    /// </summary>
    [ComImport, Guid("3FF4B072-99AF-4393-ABF0-E92EF7BEB5C4")]
    public interface LayerCollection : ILayerCollection
    {
    }

    /// <summary>
    /// The type AddLayer returns and UpdateLayer takes back.
    /// </summary>
    [ComImport, Guid("30273B8B-D9B2-4259-88F0-8E9CA83B5DFD")]
    public interface LayerObject : ILayerObject
    {
    }

    /// <summary>
    /// Dispatch-based interface (TypeLibType 4160 is dual plus dispatchable). Calls are bound by
    /// DispId, not by declaration order, so reordering members here is harmless but changing a
    /// DispId is not.
    /// </summary>
    [ComImport, TypeLibType(4160), Guid("F80E6524-0BF1-4DDD-B327-6DE22D34A4F5")]
    public interface IAttributeTableObject
    {
        /// <summary>
        /// AttrFieldObject declares no members of its own, so the returned reference is mainly
        /// useful to pass back, as to UpdateField with the same index.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(8)]
        [return: MarshalAs(UnmanagedType.Interface)]
        AttrFieldObject GetField([In] int index);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(12)]
        void OpenTableQuery();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(13)]
        void CloseTableQuery();
        /// <summary>
        /// With no MarshalAs, the bool parameter and bool result use the COM default Boolean
        /// marshaling, VARIANT_BOOL.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(14)]
        bool GotoFeature([In] int featureid, [In] bool relative);
        /// <summary>
        /// ThemeCalculationMethods names no values, so thememethod is given as an int cast to the
        /// enum and crosses as a 32-bit integer.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(15)]
        void CalculateThemes([In, MarshalAs(UnmanagedType.BStr)] string field, [In] ThemeCalculationMethods thememethod, [In] int rangecount, [In] int colour1, [In] int colour2);
        /// <summary>
        /// 0x12 is DispId 18; the field is picked by name here, not by the index GetField uses.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x12)]
        double GetFieldDoubleValue([In, MarshalAs(UnmanagedType.BStr)] string field);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x13)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetFieldStringValue([In, MarshalAs(UnmanagedType.BStr)] string field);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x17)]
        [return: MarshalAs(UnmanagedType.Interface)]
        StyleObject GetFeatureThemeStyle([In] int layerindex, [In] int featureid);
        /// <summary>
        /// Field name and value both go in as BSTR; what the int result means is set by the COM
        /// object.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x18)]
        int FindFeature([In, MarshalAs(UnmanagedType.BStr)] string field, [In, MarshalAs(UnmanagedType.BStr)] string Value, [In] bool partialKey);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x19)]
        void ClearFields();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x1a)]
        [return: MarshalAs(UnmanagedType.Interface)]
        AttrFieldObject AppendField();
        /// <summary>
        /// Takes an index plus a field reference, the shape GetField and AppendField hand out.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x1b)]
        void UpdateField([In] int index, [In, MarshalAs(UnmanagedType.Interface)] AttrFieldObject field);
        /// <summary>
        /// The file name goes in as a BSTR; success or failure comes back only as the bool.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x1c)]
        bool CreateDBFTable([In, MarshalAs(UnmanagedType.BStr)] string dbfname);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x1d)]
        void ReleaseObjects();
        /// <summary>
        /// The table the attributes are read from: the .dbf file beside the layer's shapefile.
        /// </summary>
        [DispId(0x1e)]
        string TableQuery { [return: MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.InternalCall), DispId(0x1e)] get; [param: In, MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.InternalCall), DispId(0x1e)] set; }
    }

    [ComImport, Guid("F80E6524-0BF1-4DDD-B327-6DE22D34A4F5")]
    public interface AttributeTableObject : IAttributeTableObject
    {
    }

    /// <summary>
    /// The drawing of the map control. DispIds are those of DrawingObjectClass.
    /// </summary>
    [ComImport, Guid("85CEC82A-41F9-46BA-8568-037A024F02EA"), TypeLibType(4160)]
    public interface IDrawingObject
    {
        /// <summary>
        /// Redraw and the calls below take no arguments, so any zoom factor, centre or pan offset
        /// is decided on the COM side.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(5)]
        void Redraw();
        [DispId(7), MethodImpl(MethodImplOptions.InternalCall)]
        void ZoomAll();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(8)]
        void ZoomIn();
        [DispId(9), MethodImpl(MethodImplOptions.InternalCall)]
        void ZoomOut();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(11)]
        void Pan();
    }

    /// <summary>
    /// Adds no members; it carries IDrawingObject's Guid so either name reaches the same interface.
    /// </summary>
    [ComImport, Guid("85CEC82A-41F9-46BA-8568-037A024F02EA")]
    public interface DrawingObject : IDrawingObject
    {
    }

    /// <summary>
    /// Has no members or base interface here, so it serves only as a reference passed between
    /// GetField, AppendField and UpdateField.
    /// </summary>
    [ComImport, Guid("0F72D28B-D653-4040-8B66-A09F6B7246D9")]
    public interface AttrFieldObject
    {
    }

    [ComImport, Guid("6D2F80B4-1793-42D3-BA49-483FAEA8C283")]
    public interface StyleObject : IStyleObject
    {
    }

    [ComImport, Guid("72AFB136-A7BE-470D-BBC0-004104F6BCD1")]
    public interface TextObject : ITextObject
    {
    }

    [ComImport, Guid("3AEBF7EC-D0E7-419B-A6CB-EF19904E884D")]
    public interface ThemeObject : IThemeObject
    {
    }

    [ComImport, Guid("CDF3CD14-8E66-4F68-B352-0BE10EC6A76C")]
    public interface TrackerObject : ITrackerObject
    {
    }

    [ComImport, Guid("92F71096-79AF-4980-AAF8-7F6C26C948FB")]
    public interface TrackerCollection : ITrackerCollection
    {
    }

    /// <summary>
    /// Declares no members, so a reference of this type is usable only for casts and passing on.
    /// </summary>
    [ComImport, Guid("444955BC-6740-4CD0-84B1-246313DFDE8F"), TypeLibType(4160)]
    public interface IChartObject
    {
    }

    [ComImport, Guid("444955BC-6740-4CD0-84B1-246313DFDE8F")]
    public interface ChartObject : IChartObject
    {
    }

    [ComImport, Guid("88767A9F-892A-4461-BE3D-FC423D6E720C"), TypeLibType(4160)]
    public interface IFrameObject
    {
    }

    [ComImport, Guid("88767A9F-892A-4461-BE3D-FC423D6E720C")]
    public interface FrameObject : IFrameObject
    {
    }

    /// <summary>
    /// Has no named values; its default is 0 and any other value must be cast from an int.
    /// </summary>
    [Guid("B576067B-FAAE-4C03-B5E0-DAFB2AD14A21")]
    public enum ThemeCalculationMethods
    {
    }

    /// <summary>
    /// Likewise has no named values, so zero is the only value reachable without a cast.
    /// </summary>
    [Guid("AA619DA1-2572-4DC4-B7AE-EF8D09750104")]
    public enum PrintOrientations
    {
    }
}
