/*
 * Holds a static factory that GetLogger uses; until SetCurrent is called, or after it is given
 * null, GetLogger returns null.
 */
namespace JalriLix
{
    public class LoggerManager
    {
        private static ILoggerFactory currentLoggerFactory = null;
        public LoggerManager()
        {
        }

        public static void SetCurrent(ILoggerFactory loggerFactory)
        {
            currentLoggerFactory = loggerFactory;
        }

        public static ILogger GetLogger<TEntity>()
        {
            return currentLoggerFactory != null ? currentLoggerFactory.Create<TEntity>() : null;
        }
    }
}
