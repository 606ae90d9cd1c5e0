/*
 * Contract for building a logger keyed by a type argument.
 */
namespace JalriLix
{
    public interface ILoggerFactory
    {
        ILogger Create<TEntity>();
    }
}
