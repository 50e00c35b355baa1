namespace RenvoTia {
    
    
    /// <summary>
    /// Enum eGraphicTypes
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("6CDA90A0-6223-4E2C-BE86-4ED0A938065C")]
    public enum eGraphicTypes {
        
        /// <summary>
        /// gtPoint -> 1
        /// </summary>
        gtPoint = 1,
        
        /// <summary>
        /// gtLine -> 3
        /// </summary>
        gtLine = 3,
        
        /// <summary>
        /// gtPolygon -> 5
        /// </summary>
        gtPolygon = 5,
        
        /// <summary>
        /// gtText -> 6
        /// </summary>
        gtText = 6,
        
        /// <summary>
        /// gtRectangle -> 7
        /// </summary>
        gtRectangle = 7,
    }
}
