namespace Valnofen.CryptoManagement
{
    /// <summary>
    /// Structure containing variables that set the progress of cryptographic operations.
    /// </summary>
    public struct StatusManager
    {
        /// <summary>
        /// Gets or sets the value between 0 and 100 that shows how far along the operation is.
        /// </summary>
        public static double ProgressValue;
        /// <summary>
        /// Gets or sets the string that contains the message that displays the current status.
        /// </summary>
        public static string Status;
        /// <summary>
        /// Gets or sets a value indicating whether the operation is finished or not.
        /// </summary>
        /// <value>
        ///   <c>true</c> if operation has completed; otherwise, <c>false</c>.
        /// </value>
        public static bool Complete;
    }
}
