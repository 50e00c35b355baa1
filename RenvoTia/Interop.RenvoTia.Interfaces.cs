/*
 * Declares fourteen COM interfaces that managed code uses to drive an unmanaged component. Each
 * interface is marked ComImport with its own interface ID and has no managed bodies, so every call
 * goes through the runtime callable wrapper to whichever COM object returned the interface.
 * Several interfaces pass objects to each other as interface pointers: a layer takes a StyleObject
 * when drawing one feature, the theme collection hands out ThemeObject and StyleObject instances,
 * and the text and tracker collections return objects that their Update methods later take back.
 * No interface sets InterfaceTypeAttribute, so each defaults to dual. Early-bound calls then use
 * vtable slots in declaration order, and late-bound calls use the DispId numbers.
 */
namespace RenvoTia
{


    /// <summary>
    /// Layer interface covering drawing, feature lookup and measurement, shapefile building, and
    /// coordinate reads. Because the interface is dual, member order sets the vtable slots: the
    /// first seven slots belong to IUnknown and IDispatch, so Draw is slot 7 and each later member
    /// takes the next slot. Reordering, inserting or removing a member shifts every later slot, and
    /// early-bound calls would then reach the wrong native method. Keep the declarations in this
    /// order even where the DispIds are not in sequence.
    /// </summary>
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(4160)]
    [global::System.Runtime.InteropServices.GuidAttribute("30273B8B-D9B2-4259-88F0-8E9CA83B5DFD")]
    [global::System.Runtime.InteropServices.ComImportAttribute()]
    public interface ILayerObject
    {
        
        /// <summary>
        /// isLocality is marshalled as a COM VARIANT_BOOL by default, not as a one-byte C++ bool. A
        /// failing HRESULT from the native side is thrown as a managed exception, because no member
        /// here uses PreserveSig.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(3)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Draw([global::System.Runtime.InteropServices.InAttribute()] bool isLocality);
        
        /// <summary>
        /// Takes no arguments, so anything that affects the labels must already be set on the
        /// layer, for example through LayerName or the attribute table.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(14)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void DrawLabels();
        
        /// <summary>
        /// The only argument is a VARIANT_BOOL flag. CloseVectorSource is the matching
        /// parameterless call declared right after it.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(16)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void OpenVectorSource([global::System.Runtime.InteropServices.InAttribute()] bool openAttr);
        
        /// <summary>
        /// Takes and returns nothing. A native failure is raised as an exception in the caller, not
        /// returned as a status.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(17)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void CloseVectorSource();
        
        /// <summary>
        /// Takes eight values: four doubles (x1, y1, x2, y2) followed by four ints (imagex1 to
        /// imagey2). All are passed by value in that order, so swapping the double and int groups
        /// or their order changes what the native side receives. For example, the doubles 0, 0,
        /// 100, 50 with the ints 0, 0, 800, 400 pair one double rectangle with one integer
        /// rectangle.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(27)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void SetImageRectangle(
                    [global::System.Runtime.InteropServices.InAttribute()] double x1, 
                    [global::System.Runtime.InteropServices.InAttribute()] double y1, 
                    [global::System.Runtime.InteropServices.InAttribute()] double x2, 
                    [global::System.Runtime.InteropServices.InAttribute()] double y2, 
                    [global::System.Runtime.InteropServices.InAttribute()] int imagex1, 
                    [global::System.Runtime.InteropServices.InAttribute()] int imagey1, 
                    [global::System.Runtime.InteropServices.InAttribute()] int imagex2, 
                    [global::System.Runtime.InteropServices.InAttribute()] int imagey2);
        
        /// <summary>
        /// Mirrors SetImageRectangle's argument order. The four doubles are In/Out by reference, so
        /// values the callee writes are copied back into the caller's variables. The four ints are
        /// also by reference and must be initialised before the call, because C# requires definite
        /// assignment for ref arguments.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(28)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GetImageRectangle(
                    [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OutAttribute()] ref double x1, 
                    [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OutAttribute()] ref double y1, 
                    [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OutAttribute()] ref double x2, 
                    [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OutAttribute()] ref double y2, 
                    [global::System.Runtime.InteropServices.InAttribute()] ref int imagex1, 
                    [global::System.Runtime.InteropServices.InAttribute()] ref int imagey1, 
                    [global::System.Runtime.InteropServices.InAttribute()] ref int imagex2, 
                    [global::System.Runtime.InteropServices.InAttribute()] ref int imagey2);
        
        /// <summary>
        /// The int result comes from the native method's retval parameter. The signature alone
        /// defines no value meaning "no feature".
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(18)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int getClosestFeature(
                    [global::System.Runtime.InteropServices.InAttribute()] double x, 
                    [global::System.Runtime.InteropServices.InAttribute()] double y);
        
        /// <summary>
        /// id has the same int type that getClosestFeature returns, so a result from that call can
        /// be passed straight in.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(20)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void ZoomtoFeature([global::System.Runtime.InteropServices.InAttribute()] int id);
        
        /// <summary>
        /// style is marshalled as a COM interface pointer, so it must be a COM object such as one
        /// returned by IThemeCollection.GetFeatureTheme. highlight is marshalled as a VARIANT_BOOL.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(19)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void DrawFeatureByID(
                    [global::System.Runtime.InteropServices.InAttribute()] int id, 
                    [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Interface)] RenvoTia.StyleObject style, 
                    [global::System.Runtime.InteropServices.InAttribute()] bool highlight);
        
        /// <summary>
        /// Returns a double through the COM retval. The feature is chosen by the int id alone.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(21)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        double FeatureLength([global::System.Runtime.InteropServices.InAttribute()] int id);
        
        /// <summary>
        /// Same shape as FeatureLength, and the next vtable slot after it. The two can't swap
        /// places without changing which native method each name calls.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(22)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        double FeatureArea([global::System.Runtime.InteropServices.InAttribute()] int id);
        
        /// <summary>
        /// DispId 1 is the lowest in the interface, yet this is the twelfth member. An early-bound
        /// call uses vtable slot 7 + 11 = 18, while a late-bound call uses dispatch ID 1.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void IndicateFeature();
        
        /// <summary>
        /// Unlike most layer members, which take double coordinates, x and y here are ints.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(25)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void SetIndicatedPos(
                    [global::System.Runtime.InteropServices.InAttribute()] int x, 
                    [global::System.Runtime.InteropServices.InAttribute()] int y);
        
        /// <summary>
        /// Shapefile is marshalled as a BSTR that the marshaller allocates and frees around the
        /// call. FeatureType is a plain int with no enum attached.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(30)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void CreateShapefile(
                    [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string Shapefile, 
                    [global::System.Runtime.InteropServices.InAttribute()] int FeatureType);
        
        /// <summary>
        /// partCount is an int passed by value. Together with AppendPart, AppendFeaturePoint and
        /// CommitFeature, this call takes counts and points one at a time instead of whole arrays.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(31)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void AppendFeature([global::System.Runtime.InteropServices.InAttribute()] int partCount);
        
        /// <summary>
        /// The bool result comes back as a VARIANT_BOOL retval and is converted to a managed bool.
        /// Callers must read the return value, because a false result raises no exception.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(32)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool AppendPart([global::System.Runtime.InteropServices.InAttribute()] int pointCount);
        
        /// <summary>
        /// Takes three doubles, including z, in x, y, z order. Like AppendPart, it reports through
        /// its bool result as well as through any HRESULT failure.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(33)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool AppendFeaturePoint(
                    [global::System.Runtime.InteropServices.InAttribute()] double x, 
                    [global::System.Runtime.InteropServices.InAttribute()] double y, 
                    [global::System.Runtime.InteropServices.InAttribute()] double z);
        
        /// <summary>
        /// A bool result with no arguments. Any data it acts on must already be held by the layer
        /// object from earlier calls.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(34)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool CommitFeature();
        
        /// <summary>
        /// Takes a shapefile path as a BSTR, as CreateShapefile does, and not the Shapefile
        /// property's current value.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(35)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void ClearFeatures([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string Shapefile);
        
        /// <summary>
        /// A single call with two doubles and no z, unlike AppendFeaturePoint. It returns nothing,
        /// so failure appears only as an exception.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(36)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void AppendPointFeature(
                    [global::System.Runtime.InteropServices.InAttribute()] double x, 
                    [global::System.Runtime.InteropServices.InAttribute()] double y);
        
        /// <summary>
        /// bufferDistance is a double passed by value after the int id.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(40)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void ZoomFeatureBuffer(
                    [global::System.Runtime.InteropServices.InAttribute()] int id, 
                    [global::System.Runtime.InteropServices.InAttribute()] double bufferDistance);
        
        /// <summary>
        /// The four rectangle doubles are In/Out by reference, so the callee's values come back to
        /// the caller. id is passed by value first.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(41)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GetFeatureRect(
                    [global::System.Runtime.InteropServices.InAttribute()] int id, 
                    [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OutAttribute()] ref double x1, 
                    [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OutAttribute()] ref double y1, 
                    [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OutAttribute()] ref double x2, 
                    [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.OutAttribute()] ref double y2);
        
        /// <summary>
        /// Has DispId 38 but is declared after members with DispIds 40 and 41. Its vtable slot
        /// follows GetFeatureRect. This is an ordinary COM call: it leaves the runtime callable
        /// wrapper alive, and only Marshal.ReleaseComObject drops that reference.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(38)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void ReleaseObjects();
        
        /// <summary>
        /// Takes no arguments and returns nothing. Its DispId of 42 places it after
        /// ZoomFeatureBuffer and GetFeatureRect in dispatch numbering.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(42)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void DrawCharts();
        
        /// <summary>
        /// Takes featureid and returns an int count through the COM retval.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(37)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int GetPartCount(
                    [global::System.Runtime.InteropServices.InAttribute()] int featureid);
        
        /// <summary>
        /// Takes only partindex and no feature ID, so the count depends on whichever feature the
        /// native object treats as current.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(44)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int GetCoordCount(
                    [global::System.Runtime.InteropServices.InAttribute()] int partindex);
        
        /// <summary>
        /// Takes a single coordinate index. The signature names no part or feature.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(45)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        double GetCoordX(
                    [global::System.Runtime.InteropServices.InAttribute()] int coordindex);
        
        /// <summary>
        /// Same shape as GetCoordX, a single int index returning a double. The parameter is just
        /// named index here.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(46)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        double GetCoordY(
                    [global::System.Runtime.InteropServices.InAttribute()] int index);
        
        /// <summary>
        /// The name the layer is listed and labelled under.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(47)]
        string LayerName
        {
            // The getter returns a BSTR, which the marshaller copies into a managed string and
            // then frees. Both accessors share DispId 47 and are told apart by the property-get
            // and property-put invoke kinds.
            [global::System.Runtime.InteropServices.DispIdAttribute(47)]
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
            // value is marshalled as a BSTR that exists only for the call. The setter takes its
            // own vtable slot right after the getter.
            [global::System.Runtime.InteropServices.DispIdAttribute(47)]
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: global::System.Runtime.InteropServices.InAttribute()]
            [param: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)]
            set;
        }
        
        /// <summary>
        /// Path of the shapefile the layer draws.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(48)]
        string Shapefile
        {
            // Shares DispId 48 with its setter. A BSTR result becomes a managed string.
            [global::System.Runtime.InteropServices.DispIdAttribute(48)]
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
            // The setter is a separate call from CreateShapefile and ClearFeatures, each of which
            // takes its own path argument.
            [global::System.Runtime.InteropServices.DispIdAttribute(48)]
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: global::System.Runtime.InteropServices.InAttribute()]
            [param: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)]
            set;
        }
        
        /// <summary>
        /// The layer's attribute table; its TableQuery names the table file.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(49)]
        RenvoTia.AttributeTableObject AttributeTable
        {
            // Has a getter only, so the attribute table can't be replaced from managed code. The
            // result is an interface pointer wrapped in a runtime callable wrapper.
            [global::System.Runtime.InteropServices.DispIdAttribute(49)]
            [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Interface)]
            get;
        }
    }
    
    /// <summary>
    /// Three parameterless methods with consecutive DispIds 3 to 5. None of them takes or returns
    /// data, so whatever AddLink adds must come from state already held in the object.
    /// </summary>
    [global::System.Runtime.InteropServices.GuidAttribute("F561B091-B779-4A24-908A-9E0C881DDB0B")]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(4160)]
    [global::System.Runtime.InteropServices.ComImportAttribute()]
    public interface INetworkObject
    {
        
        /// <summary>
        /// No arguments and no result.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(3)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void ClearLinks();
        
        /// <summary>
        /// Declared between ClearLinks and AddLink. Its vtable position depends on that order.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(4)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void ClearNodes();
        
        /// <summary>
        /// Takes no link data. Anything the added link depends on must already be set on the native
        /// object.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(5)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void AddLink();
    }
    
    /// <summary>
    /// Two-member interface. Draw has DispId 10 and ReleaseObjects has DispId 3, but in the vtable
    /// Draw comes first.
    /// </summary>
    [global::System.Runtime.InteropServices.GuidAttribute("528810D0-647B-4D54-AC28-58B39D0AD325")]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(4160)]
    [global::System.Runtime.InteropServices.ComImportAttribute()]
    public interface INorthArrowObject
    {
        
        /// <summary>
        /// Takes no arguments, so all drawing settings must already be on the object.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(10)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Draw();
        
        /// <summary>
        /// A plain COM call that doesn't release the managed wrapper.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(3)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void ReleaseObjects();
    }
    
    /// <summary>
    /// Same two-method shape as INorthArrowObject, with a different interface ID and different
    /// DispIds (9 and 1).
    /// </summary>
    [global::System.Runtime.InteropServices.GuidAttribute("D17451B3-EDD6-457A-94C6-2E405EB477F2")]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(4160)]
    [global::System.Runtime.InteropServices.ComImportAttribute()]
    public interface IScaleBarObject
    {
        
        /// <summary>
        /// Draw comes first in the vtable even though its DispId is higher.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(9)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Draw();
        
        /// <summary>
        /// Has DispId 1 but is the second vtable entry after IDispatch. Calling it doesn't release
        /// the runtime callable wrapper.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void ReleaseObjects();
    }
    
    /// <summary>
    /// Holds selections as pairs of layer index and feature ID, read back by position through
    /// GetSelectedFeature.
    /// </summary>
    [global::System.Runtime.InteropServices.GuidAttribute("29EE8DA3-B9EF-4835-A325-D857EC24B6F9")]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(4160)]
    [global::System.Runtime.InteropServices.ComImportAttribute()]
    public interface ISelectedFeatureCollection
    {
        
        /// <summary>
        /// Takes no arguments.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(2)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void ClearSelectedFeatures();
        
        /// <summary>
        /// Records one layerindex and featureid pair, in that order. Swapping the two ints compiles
        /// but changes what gets stored.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(3)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void AddSelectedFeature(
                    [global::System.Runtime.InteropServices.InAttribute()] int layerindex, 
                    [global::System.Runtime.InteropServices.InAttribute()] int featureid);
        
        /// <summary>
        /// index picks an entry by position. layerindex and featureid are by-reference ints and
        /// must be initialised before the call.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(4)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GetSelectedFeature(
                    [global::System.Runtime.InteropServices.InAttribute()] int index, 
                    [global::System.Runtime.InteropServices.InAttribute()] ref int layerindex, 
                    [global::System.Runtime.InteropServices.InAttribute()] ref int featureid);
        
        /// <summary>
        /// Has DispId 5 and no arguments. This interface has no ReleaseObjects member.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(5)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void FreeMemory();
        
        /// <summary>
        /// Takes a position index like GetSelectedFeature, so positions of later entries may change
        /// after a removal.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(7)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void RemoveSelected([global::System.Runtime.InteropServices.InAttribute()] int index);
    }
    
    /// <summary>
    /// Has a single data method, which takes another StyleObject.
    /// </summary>
    [global::System.Runtime.InteropServices.GuidAttribute("6D2F80B4-1793-42D3-BA49-483FAEA8C283")]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(4160)]
    [global::System.Runtime.InteropServices.ComImportAttribute()]
    public interface IStyleObject
    {
        
        /// <summary>
        /// style is passed as a COM interface pointer, so the argument must be a COM-backed
        /// StyleObject.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(20)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void AssignStyle([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Interface)] RenvoTia.StyleObject style);
        
        /// <summary>
        /// Declared second, so it takes the vtable slot after AssignStyle whatever its DispId.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(23)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void ReleaseObjects();
    }
    
    /// <summary>
    /// Builds symbols with AddSymbol and adds coordinates through AddSymbolCoordinate, which takes
    /// int x and y.
    /// </summary>
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(4160)]
    [global::System.Runtime.InteropServices.GuidAttribute("7102C72A-8819-4F1F-8E83-EE8D6DF9159A")]
    [global::System.Runtime.InteropServices.ComImportAttribute()]
    public interface ISymbolCollection
    {
        
        /// <summary>
        /// Takes no arguments and returns nothing, so no handle to the new symbol comes back.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(2)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void AddSymbol();
        
        /// <summary>
        /// The coordinates are ints, unlike the double coordinates in ITemporaryGraphic and
        /// ITrackerObject.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(3)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void AddSymbolCoordinate(
                    [global::System.Runtime.InteropServices.InAttribute()] int x, 
                    [global::System.Runtime.InteropServices.InAttribute()] int y);
        
        /// <summary>
        /// Has DispId 5 but is declared before ReleaseObjects (DispId 4). Early-bound calls follow
        /// this declaration order.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(5)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void ClearSymbols();
        
        /// <summary>
        /// A plain COM call. The managed wrapper stays alive afterwards.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(4)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void ReleaseObjects();
    }
    
    /// <summary>
    /// Point-list graphic: points are added as doubles, drawn, and tested with IsPointWithin.
    /// </summary>
    [global::System.Runtime.InteropServices.GuidAttribute("D79FF484-310D-4BBE-B063-C9B849C5A9FC")]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(4160)]
    [global::System.Runtime.InteropServices.ComImportAttribute()]
    public interface ITemporaryGraphic
    {
        
        /// <summary>
        /// Takes no arguments.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void ClearPoints();
        
        /// <summary>
        /// Takes a pair of doubles by value.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(2)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void AddPoint(
                    [global::System.Runtime.InteropServices.InAttribute()] double x, 
                    [global::System.Runtime.InteropServices.InAttribute()] double y);
        
        /// <summary>
        /// No arguments. Whatever points are held at the time of the call make up the input.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(4)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Draw();
        
        /// <summary>
        /// Has DispId 5 and the fourth slot after IDispatch.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(5)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void ReleaseObjects();
        
        /// <summary>
        /// The bool result comes back as a VARIANT_BOOL retval. DispId 7 follows 5 with no 6 in
        /// this interface.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(7)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool IsPointWithin(
                    [global::System.Runtime.InteropServices.InAttribute()] double x, 
                    [global::System.Runtime.InteropServices.InAttribute()] double y);
    }
    
    /// <summary>
    /// Creates and manages TextObject instances by index. addText and GetText return objects that
    /// UpdateText takes back.
    /// </summary>
    [global::System.Runtime.InteropServices.GuidAttribute("068C3E17-4B4E-43C3-B6F3-81784C0E1CD9")]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(4160)]
    [global::System.Runtime.InteropServices.ComImportAttribute()]
    public interface ITextCollection
    {
        
        /// <summary>
        /// Takes no arguments.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Clear();
        
        /// <summary>
        /// The returned TextObject is a new runtime callable wrapper around a COM interface
        /// pointer. Its position index isn't returned.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(3)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Interface)]
        RenvoTia.TextObject addText();
        
        /// <summary>
        /// text is marshalled as an interface pointer and stored at the given index. Usually that
        /// is an object from addText or GetText after changes.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(4)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void UpdateText(
                    [global::System.Runtime.InteropServices.InAttribute()] int index, 
                    [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Interface)] RenvoTia.TextObject text);
        
        /// <summary>
        /// Returns an interface pointer for the entry at index.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(5)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Interface)]
        RenvoTia.TextObject GetText([global::System.Runtime.InteropServices.InAttribute()] int index);
        
        /// <summary>
        /// Has DispId 6 and takes no arguments.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(6)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Draw();
        
        /// <summary>
        /// Doesn't release the TextObject wrappers already handed out, since each is its own
        /// managed reference.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(7)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void ReleaseObjects();
    }
    
    /// <summary>
    /// Three members. SetupDevice takes an int width and height, and Draw takes nothing.
    /// </summary>
    [global::System.Runtime.InteropServices.GuidAttribute("72AFB136-A7BE-470D-BBC0-004104F6BCD1")]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(4160)]
    [global::System.Runtime.InteropServices.ComImportAttribute()]
    public interface ITextObject
    {
        
        /// <summary>
        /// No arguments.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(5)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Draw();
        
        /// <summary>
        /// w and h are ints passed by value, in that order.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(6)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void SetupDevice(
                    [global::System.Runtime.InteropServices.InAttribute()] int w, 
                    [global::System.Runtime.InteropServices.InAttribute()] int h);
        
        /// <summary>
        /// Releases nothing on the managed side.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(7)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void ReleaseObjects();
    }
    
    /// <summary>
    /// Themes are kept both in a flat list (GetTheme, UpdateTheme) and per layer
    /// (PopulateLayerThemes, GetLayerThemeCount, GetLayerTheme). GetFeatureTheme returns a
    /// StyleObject, the type ILayerObject.DrawFeatureByID accepts.
    /// </summary>
    [global::System.Runtime.InteropServices.GuidAttribute("C734986F-2090-4AC9-84E3-C80500AB7784")]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(4160)]
    [global::System.Runtime.InteropServices.ComImportAttribute()]
    public interface IThemeCollection
    {
        
        /// <summary>
        /// Takes no arguments.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void ClearThemes();
        
        /// <summary>
        /// Returns a ThemeObject wrapper for the flat index.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(3)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Interface)]
        RenvoTia.ThemeObject GetTheme([global::System.Runtime.InteropServices.InAttribute()] int index);
        
        /// <summary>
        /// The new ThemeObject's index isn't returned.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(4)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Interface)]
        RenvoTia.ThemeObject AddTheme();
        
        /// <summary>
        /// Takes a layer ID, while GetLayerThemeCount and GetLayerTheme take a layerindex. The
        /// names differ, and the signature can't tell whether these are the same numbers.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(6)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void PopulateLayerThemes([global::System.Runtime.InteropServices.InAttribute()] int LayerID);
        
        /// <summary>
        /// theme is marshalled as an interface pointer and written at index.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(7)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void UpdateTheme(
                    [global::System.Runtime.InteropServices.InAttribute()] int index, 
                    [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Interface)] RenvoTia.ThemeObject theme);
        
        /// <summary>
        /// Has DispId 5 but comes after UpdateTheme (DispId 7) in the vtable. Its int count bounds
        /// the themeindex that GetLayerTheme accepts.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(5)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int GetLayerThemeCount([global::System.Runtime.InteropServices.InAttribute()] int layerindex);
        
        /// <summary>
        /// The themeindex for a given layer should be below that layer's GetLayerThemeCount result.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(9)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Interface)]
        RenvoTia.ThemeObject GetLayerTheme(
                    [global::System.Runtime.InteropServices.InAttribute()] int layerindex, 
                    [global::System.Runtime.InteropServices.InAttribute()] int themeindex);
        
        /// <summary>
        /// stringval is a BSTR. The result is a StyleObject interface pointer, not a ThemeObject.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(8)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Interface)]
        RenvoTia.StyleObject GetFeatureTheme(
                    [global::System.Runtime.InteropServices.InAttribute()] int layerindex, 
                    [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string stringval);
        
        /// <summary>
        /// Has DispId 10, the highest in the interface, and comes last in the vtable.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(10)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void ReleaseObjects();
    }
    
    /// <summary>
    /// ReleaseObjects is its only member, so the theme's other data is set and read elsewhere.
    /// </summary>
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(4160)]
    [global::System.Runtime.InteropServices.GuidAttribute("3AEBF7EC-D0E7-419B-A6CB-EF19904E884D")]
    [global::System.Runtime.InteropServices.ComImportAttribute()]
    public interface IThemeObject
    {
        
        /// <summary>
        /// Has DispId 7, the only entry in this interface's vtable after IDispatch.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(7)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void ReleaseObjects();
    }
    
    /// <summary>
    /// Manages TrackerObject instances by index. It has no ReleaseObjects member.
    /// </summary>
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(4160)]
    [global::System.Runtime.InteropServices.GuidAttribute("92F71096-79AF-4980-AAF8-7F6C26C948FB")]
    [global::System.Runtime.InteropServices.ComImportAttribute()]
    public interface ITrackerCollection
    {
        
        /// <summary>
        /// Takes no arguments.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void ClearTrackers();
        
        /// <summary>
        /// Returns the new tracker's wrapper but not its index.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(2)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Interface)]
        RenvoTia.TrackerObject AddTracker();
        
        /// <summary>
        /// Returns the wrapper at index. The index may come from GetClosestTracker.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(4)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Interface)]
        RenvoTia.TrackerObject GetTracker([global::System.Runtime.InteropServices.InAttribute()] int index);
        
        /// <summary>
        /// tracker is passed as an interface pointer and stored at index.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(5)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void UpdateTracker(
                    [global::System.Runtime.InteropServices.InAttribute()] int index, 
                    [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Interface)] RenvoTia.TrackerObject tracker);
        
        /// <summary>
        /// drawPermanently is a VARIANT_BOOL.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(6)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Draw([global::System.Runtime.InteropServices.InAttribute()] bool drawPermanently);
        
        /// <summary>
        /// Takes double coordinates and returns an int index through the COM retval.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(7)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int GetClosestTracker(
                    [global::System.Runtime.InteropServices.InAttribute()] double x, 
                    [global::System.Runtime.InteropServices.InAttribute()] double y);
    }
    
    /// <summary>
    /// Tracker with named fields, per-field indexed values, and a list of double coordinates.
    /// </summary>
    [global::System.Runtime.InteropServices.GuidAttribute("CDF3CD14-8E66-4F68-B352-0BE10EC6A76C")]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(4160)]
    [global::System.Runtime.InteropServices.ComImportAttribute()]
    public interface ITrackerObject
    {
        
        /// <summary>
        /// No arguments.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(2)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void ClearFields();
        
        /// <summary>
        /// Key is a BSTR, and index picks the field to rename.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(8)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void UpdateFieldName(
                    [global::System.Runtime.InteropServices.InAttribute()] int index, 
                    [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string Key);
        
        /// <summary>
        /// Adds a field with the name in Key. The new field's index isn't returned, but
        /// GetFieldName can read names back by position.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(10)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void AddField([global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string Key);
        
        /// <summary>
        /// Same signature as ITrackerCollection.Draw, on a single tracker.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(11)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Draw([global::System.Runtime.InteropServices.InAttribute()] bool drawPermanently);
        
        /// <summary>
        /// Declared after Draw but with DispId 9, so dispatch numbering and vtable order differ
        /// here.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(9)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void AddCoordinate(
                    [global::System.Runtime.InteropServices.InAttribute()] double x, 
                    [global::System.Runtime.InteropServices.InAttribute()] double y);
        
        /// <summary>
        /// x and y are by-reference doubles without OutAttribute. Both must be initialised before
        /// the call.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(13)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void GetCoordinate(
                    [global::System.Runtime.InteropServices.InAttribute()] int index, 
                    [global::System.Runtime.InteropServices.InAttribute()] ref double x, 
                    [global::System.Runtime.InteropServices.InAttribute()] ref double y);
        
        /// <summary>
        /// Takes index then x and y, all by value. Swapping the coordinates compiles without error.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(14)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void UpdateCoordinate(
                    [global::System.Runtime.InteropServices.InAttribute()] int index, 
                    [global::System.Runtime.InteropServices.InAttribute()] double x, 
                    [global::System.Runtime.InteropServices.InAttribute()] double y);
        
        /// <summary>
        /// No arguments. Fields are cleared separately by ClearFields.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(16)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void ClearCoordinates();
        
        /// <summary>
        /// Doesn't drop the managed wrapper.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(17)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void ReleaseObjects();
        
        /// <summary>
        /// The BSTR result is copied into a managed string and the native string freed.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(19)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)]
        string GetFieldName([global::System.Runtime.InteropServices.InAttribute()] int fieldindex);
        
        /// <summary>
        /// Value is a BSTR stored under a field index and an array index, in that order. Both ints
        /// come before the string.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(20)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void AddFieldValue(
                    [global::System.Runtime.InteropServices.InAttribute()] int fieldindex, 
                    [global::System.Runtime.InteropServices.InAttribute()] int arrayindex, 
                    [global::System.Runtime.InteropServices.InAttribute()] [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string Value);
        
        /// <summary>
        /// Takes the same two indexes as AddFieldValue, in the same order, and returns a BSTR that
        /// becomes a managed string.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(21)]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)]
        string GetFieldValue(
                    [global::System.Runtime.InteropServices.InAttribute()] int fieldindex, 
                    [global::System.Runtime.InteropServices.InAttribute()] int arrayindex);
    }
}
