namespace RenvoTia {
    
    
    /// <summary>
    /// Enum UnitTypes
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("B841F1DB-029F-4098-9CAA-938D7F6EDE0B")]
    public enum UnitTypes {
        
        /// <summary>
        /// utMeters -> 0
        /// </summary>
        utMeters = 0,
        
        /// <summary>
        /// utKilometers -> 1
        /// </summary>
        utKilometers = 1,
        
        /// <summary>
        /// utFeet -> 2
        /// </summary>
        utFeet = 2,
        
        /// <summary>
        /// utMiles -> 3
        /// </summary>
        utMiles = 3,
    }
}
