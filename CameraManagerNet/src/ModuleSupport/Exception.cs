/*
 * Defines two serializable exception types whose constructors all pass straight to
 * System.Exception. Each includes the protected constructor that rebuilds an instance from
 * SerializationInfo.
 */
using System.Runtime.Serialization;

namespace ModuleSupport
{
    [System.Serializable]
    class ModuleLoadException : System.Exception
    {
        /// <summary>
        /// Public constant ending in a newline, so any text appended after it starts on its own
        /// line.
        /// </summary>
        public const string Nested = "A nested exception occurred after the primary exception that caused the C++ module to fail to load.\n";

        protected ModuleLoadException(SerializationInfo info, StreamingContext context) : base(info, context)
        {
        }

        public ModuleLoadException(string message, System.Exception innerException) : base(message, innerException) { }

        public ModuleLoadException(string message) : base(message)
        {
        }
    }

    [System.Serializable]
    class Exception : System.Exception
    {
        protected Exception(SerializationInfo info, StreamingContext context) : base(info, context)
        {
        }

        public Exception(string message, System.Exception innerException) : base(message, innerException)
        {
        }

        public Exception(string message) : base(message)
        {
        }
    }
}
