/*
 * Declares three COM-imported classes whose methods have no managed bodies. The runtime routes
 * each call, using the dispatch IDs and marshaling attributes attached to it, to a COM object
 * created from the class's GUID. TrackerCollectionClass hands out TrackerObject interface pointers
 * from AddTracker and GetTracker and takes one back in UpdateTracker, so tracker objects pass
 * between the collection and callers. TrackerObjectClass takes field names and values as BSTR
 * strings and coordinates as double pairs, each addressed by integer index. Because of the
 * FCanCreate flag, the new operator on any of these classes creates the underlying COM object.
 */
namespace RenvoTia {
    
    
    /// <summary>
    /// This class wraps the COM coclass 'ThemeObjectClass' and exposes the default interface
    ///  'ThemeObject' as instance methods and properties.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.GuidAttribute("A5352E88-7706-4FC0-AA3D-FCB0FFC1850C")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class ThemeObjectClass : ThemeObject, IThemeObject {
        
        /// <summary>
        /// The method is extern and runtime-implemented, so the CLR forwards the call to the COM
        /// object; DispId 7 identifies the member for IDispatch calls and has to agree with the COM
        /// object's own numbering.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(7)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void ReleaseObjects();
    }
    
    /// <summary>
    /// This class wraps the COM coclass 'TrackerCollectionClass' and exposes the default interface
    ///  'TrackerCollection' as instance methods and properties.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.GuidAttribute("5F2D27B5-8787-4ECE-8973-4CB798EB9B3B")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class TrackerCollectionClass : TrackerCollection, ITrackerCollection {
        
        /// <summary>
        /// The call takes no arguments and returns nothing; a failing HRESULT from the COM side
        /// surfaces in managed code as an exception.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void ClearTrackers();
        
        /// <summary>
        /// The returned interface pointer is wrapped by the runtime in a managed reference typed as
        /// TrackerObject, so the caller gets an object with no managed state of its own.
        /// </summary>
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern TrackerObject AddTracker();
        
        /// <summary>
        /// The index goes across by value as a 32-bit integer and is not checked in managed code;
        /// any range rule is enforced by the COM object, and a failing HRESULT there becomes an
        /// exception here.
        /// </summary>
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        [System.Runtime.InteropServices.DispIdAttribute(4)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern TrackerObject GetTracker([System.Runtime.InteropServices.In()] int index);
        
        /// <summary>
        /// The tracker argument is marshaled as an interface pointer, so a managed null reaches the
        /// COM object as a null pointer.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(5)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void UpdateTracker([System.Runtime.InteropServices.In()] int index, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] TrackerObject tracker);
        
        /// <summary>
        /// In COM interop a bool parameter is marshaled as VARIANT_BOOL by default, so true arrives
        /// as -1 and false as 0.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(6)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void Draw([System.Runtime.InteropServices.In()] bool drawPermanently);
        
        /// <summary>
        /// Both doubles are passed by value, and the int result is the COM method's return value;
        /// the caller gets no managed error code.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(7)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern int GetClosestTracker([System.Runtime.InteropServices.In()] double x, [System.Runtime.InteropServices.In()] double y);
    }
    
    /// <summary>
    /// This class wraps the COM coclass 'TrackerObjectClass' and exposes the default interface
    ///  'TrackerObject' as instance methods and properties.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.GuidAttribute("276D37B0-9DAA-46E8-9FF7-701572009A8D")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class TrackerObjectClass : TrackerObject, ITrackerObject {
        
        /// <summary>
        /// DispId 2 here is independent of DispId 2 on TrackerCollectionClass, because dispatch IDs
        /// are scoped to each interface.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void ClearFields();
        
        /// <summary>
        /// The Key string is converted to a BSTR for the duration of the call, and the marshaler
        /// frees that copy afterwards, so the COM object receives no managed string.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(8)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void UpdateFieldName([System.Runtime.InteropServices.In()] int index, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Key);
        
        /// <summary>
        /// The new field is identified only by the BSTR Key; its position is not returned, so
        /// callers that later use an index with GetFieldName or UpdateFieldName must track it
        /// themselves.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(10)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void AddField([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Key);
        
        /// <summary>
        /// This has the same signature as TrackerCollectionClass.Draw but uses DispId 11, so
        /// late-bound callers must use this object's own ID.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(11)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void Draw([System.Runtime.InteropServices.In()] bool drawPermanently);
        
        /// <summary>
        /// The pair is appended without an index, unlike UpdateCoordinate, which needs the index of
        /// an existing entry.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(9)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void AddCoordinate([System.Runtime.InteropServices.In()] double x, [System.Runtime.InteropServices.In()] double y);
        
        /// <summary>
        /// x and y are ref parameters, so C# requires both variables to be assigned before the
        /// call; they are passed by reference, letting the COM side write the coordinate for the
        /// given index into them.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(13)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void GetCoordinate([System.Runtime.InteropServices.In()] int index, [System.Runtime.InteropServices.In()] ref double x, [System.Runtime.InteropServices.In()] ref double y);
        
        /// <summary>
        /// The pair is addressed by the same int index that GetCoordinate uses, and both doubles go
        /// across by value.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(14)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void UpdateCoordinate([System.Runtime.InteropServices.In()] int index, [System.Runtime.InteropServices.In()] double x, [System.Runtime.InteropServices.In()] double y);
        
        /// <summary>
        /// Coordinates are cleared separately from fields, so ClearFields and this call each leave
        /// the other list untouched.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(16)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void ClearCoordinates();
        
        /// <summary>
        /// This class has its own ReleaseObjects under DispId 17, separate from ThemeObjectClass's
        /// DispId 7 member of the same name.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(17)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void ReleaseObjects();
        
        /// <summary>
        /// The BSTR returned by the COM object is copied into a managed string and then freed by
        /// the marshaler, so the caller owns only the managed copy.
        /// </summary>
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.InteropServices.DispIdAttribute(19)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern string GetFieldName([System.Runtime.InteropServices.In()] int fieldindex);
        
        /// <summary>
        /// A value is placed by two indexes, a field index and a position inside that field, so one
        /// field can hold several string values; for example, fieldindex 0 with arrayindex 2
        /// targets the third slot of the first field.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(20)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern void AddFieldValue([System.Runtime.InteropServices.In()] int fieldindex, [System.Runtime.InteropServices.In()] int arrayindex, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string Value);
        
        /// <summary>
        /// The value is read back with the same fieldindex and arrayindex pair used by
        /// AddFieldValue, and the returned BSTR is turned into a managed string.
        /// </summary>
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.InteropServices.DispIdAttribute(21)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall, MethodCodeType=System.Runtime.CompilerServices.MethodCodeType.Runtime)]
        public virtual extern string GetFieldValue([System.Runtime.InteropServices.In()] int fieldindex, [System.Runtime.InteropServices.In()] int arrayindex);
    }
}
