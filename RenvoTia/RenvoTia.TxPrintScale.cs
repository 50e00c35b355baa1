namespace RenvoTia {
    
    
    /// <summary>
    /// Enum TxPrintScale
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("2E09AEEB-8F80-4169-8AB3-5EF13844CFE7")]
    public enum TxPrintScale {
        
        /// <summary>
        /// poNone -> 0
        /// </summary>
        poNone = 0,
        
        /// <summary>
        /// poProportional -> 1
        /// </summary>
        poProportional = 1,
        
        /// <summary>
        /// poPrintToFit -> 2
        /// </summary>
        poPrintToFit = 2,
    }
}
