namespace RenvoTia {
    
    
    /// <summary>
    /// Enum TxMouseButton
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("3DB63E51-7521-4B7D-9E0A-95E562EE5C3F")]
    public enum TxMouseButton {
        
        /// <summary>
        /// mbLeft -> 0
        /// </summary>
        mbLeft = 0,
        
        /// <summary>
        /// mbRight -> 1
        /// </summary>
        mbRight = 1,
        
        /// <summary>
        /// mbMiddle -> 2
        /// </summary>
        mbMiddle = 2,
    }
}
