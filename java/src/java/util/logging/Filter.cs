/*
 * Decides for each LogRecord whether it should be logged.
 */
namespace java.util.logging
{
	public interface Filter
	{
		bool isLoggable(java.util.logging.LogRecord arg0);
	}
}
