/*
 * Adapts the logging contract to log4net, using a logger named after the type argument. Plain
 * overloads pass the format string and arguments to log4net's Format methods. Exception overloads
 * format the text here with the invariant culture and pass it along with the exception. A null or
 * whitespace-only message is dropped, and exception overloads also drop calls whose exception is
 * null.
 */
using System;
using System.Globalization;
using log4net;

namespace JalriLix
{
    public sealed class Log4NetLogger<TEntity>
        : ILogger
    {
        /// <summary>
        /// Because the field is static in a generic class, there is one logger for each type
        /// argument, shared by every instance for that type.
        /// </summary>
        private static readonly ILog log = LogManager.GetLogger(typeof(TEntity));
        public Log4NetLogger()
        {
        }

        public void LogDebug(string message, params object[] args)
        {
            // A null, empty or whitespace message skips logging; args are not checked.
            if ((!string.IsNullOrWhiteSpace(message)))
                log.DebugFormat(CultureInfo.InvariantCulture, message, args);
        }
        public void LogDebug(string message, Exception exception, params object[] args)
        {
            // Both conditions must hold, so with a null exception the entry is dropped rather than
            // logged without it.
            if ((!string.IsNullOrWhiteSpace(message) & (exception != null)))
            {
                // This formatting runs before log4net checks whether Debug is enabled, and it uses
                // the invariant culture, so {0:N1} with 1234.5 gives 1,234.5 on any machine.
                string msg = string.Format(CultureInfo.InvariantCulture, message, args);
                log.Debug(msg, exception);
            }
        }

        public void LogFatal(string message, params object[] args)
        {
            if ((!string.IsNullOrWhiteSpace(message)))
                log.FatalFormat(CultureInfo.InvariantCulture, message, args);
        }
        public void LogFatal(string message, Exception exception, params object[] args)
        {
            if ((!string.IsNullOrWhiteSpace(message) & (exception != null)))
            {
                string msg = string.Format(CultureInfo.InvariantCulture, message, args);
                log.Fatal(msg, exception);
            }
        }

        public void LogInfo(string message, params object[] args)
        {
            if ((!string.IsNullOrWhiteSpace(message)))
                log.InfoFormat(CultureInfo.InvariantCulture, message, args);
        }
        public void LogInfo(string message, Exception exception, params object[] args)
        {
            if ((!string.IsNullOrWhiteSpace(message) & (exception != null)))
            {
                string msg = string.Format(CultureInfo.InvariantCulture, message, args);
                log.Info(msg, exception);
            }
        }

        public void LogWarning(string message, params object[] args)
        {
            if ((!string.IsNullOrWhiteSpace(message)))
                log.WarnFormat(CultureInfo.InvariantCulture, message, args);
        }
        public void LogWarning(string message, Exception exception, params object[] args)
        {
            if ((!string.IsNullOrWhiteSpace(message) & (exception != null)))
            {
                string msg = string.Format(CultureInfo.InvariantCulture, message, args);
                log.Warn(msg, exception);
            }
        }

        public void LogError(string message, params object[] args)
        {
            if ((!string.IsNullOrWhiteSpace(message)))
                log.ErrorFormat(CultureInfo.InvariantCulture, message, args);
        }
        public void LogError(string message, Exception exception, params object[] args)
        {
            if ((!string.IsNullOrWhiteSpace(message) & (exception != null)))
            {
                string msg = string.Format(CultureInfo.InvariantCulture, message, args);
                log.Error(msg, exception);
            }
        }
    }
}
