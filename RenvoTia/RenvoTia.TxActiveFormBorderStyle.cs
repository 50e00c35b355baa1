namespace RenvoTia {
    
    
    /// <summary>
    /// Enum TxActiveFormBorderStyle
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("A6BC65E2-746B-4A48-AC22-36A4C8EFCD66")]
    public enum TxActiveFormBorderStyle {
        
        /// <summary>
        /// afbNone -> 0
        /// </summary>
        afbNone = 0,
        
        /// <summary>
        /// afbSingle -> 1
        /// </summary>
        afbSingle = 1,
        
        /// <summary>
        /// afbSunken -> 2
        /// </summary>
        afbSunken = 2,
        
        /// <summary>
        /// afbRaised -> 3
        /// </summary>
        afbRaised = 3,
    }
}
