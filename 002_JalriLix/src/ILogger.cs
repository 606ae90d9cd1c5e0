/*
 * Defines a five-level logging contract in which each level has a plain overload and one that also
 * takes an exception.
 */
using System;

namespace JalriLix
{
    public interface ILogger
    {
        void LogDebug(string message, params object[] args);
        /// <summary>
        /// The message is a format string, and args fill its placeholders.
        /// </summary>
        void LogDebug(string message, Exception exception, params object[] args);

        void LogFatal(string message, params object[] args);
        void LogFatal(string message, Exception exception, params object[] args);

        void LogInfo(string message, params object[] args);
        void LogInfo(string message, Exception exception, params object[] args);

        void LogWarning(string message, params object[] args);
        void LogWarning(string message, Exception exception, params object[] args);

        void LogError(string message, params object[] args);
        void LogError(string message, Exception exception, params object[] args);
    }
}
