using System;

namespace DevExpress.XtraCharts {
    /// <summary>
    /// <para>Represents the exception that is thrown when an error occurs while server loads/saves a chart from/into a layout stream.
    /// </para>
    /// </summary>
    public class LayoutStreamException : Exception {
        /// <summary>
        /// Constructors are internal, so only code inside this assembly can raise this exception;
        /// callers elsewhere can only catch it.
        /// </summary>
        internal LayoutStreamException() {
            
        }

        internal LayoutStreamException(string message) : base(message) {
            
        }

        /// <summary>
        /// Keeps the original failure as the inner exception so the underlying read or write error
        /// stays visible.
        /// </summary>
        internal LayoutStreamException(string message, Exception innerException) : base(message, innerException) {

        }
    }
}
