namespace RenvoTia {
    
    
    /// <summary>
    /// Enum TrackerTypes
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("4281C847-C04C-4323-8AA8-C056C87CCA53")]
    public enum TrackerTypes {
        
        /// <summary>
        /// ttPoint -> 0
        /// </summary>
        ttPoint = 0,
        
        /// <summary>
        /// ttLine -> 1
        /// </summary>
        ttLine = 1,
        
        /// <summary>
        /// ttMultiPoint -> 2
        /// </summary>
        ttMultiPoint = 2,
        
        /// <summary>
        /// ttMultiLine -> 3
        /// </summary>
        ttMultiLine = 3,
    }
}
