/*
 * Lets an object write itself through a Formatter, given int flags, width and precision.
 */
namespace java.util
{
	public interface Formattable
	{
		void formatTo(java.util.Formatter arg0, int arg1, int arg2, int arg3);
	}
}
