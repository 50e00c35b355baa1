namespace RenvoTia {
    
    
    /// <summary>
    /// Enum ThemeTypes
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("0420630A-B170-4951-93F7-5834F297E3F9")]
    public enum ThemeTypes {
        
        /// <summary>
        /// thtDouble -> 0
        /// </summary>
        thtDouble = 0,
        
        /// <summary>
        /// thtString -> 1
        /// </summary>
        thtString = 1,
    }
}
