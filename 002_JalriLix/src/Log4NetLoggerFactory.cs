/*
 * Each construction configures log4net from the application's XML configuration, then the factory
 * hands out log4net-backed loggers.
 */
using log4net.Config;

namespace JalriLix
{
    public class Log4NetLoggerFactory
        : ILoggerFactory
    {
        public Log4NetLoggerFactory()
        {
            XmlConfigurator.Configure();
        }

        public ILogger Create<TEntity>()
        {
            return new Log4NetLogger<TEntity>();
        }
    }
}
