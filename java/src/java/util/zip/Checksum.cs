/*
 * Accumulates a running checksum over bytes, and reset starts it again.
 */
namespace java.util.zip
{
	public interface Checksum
	{
		long getValue();
		void reset();
		void update(byte[] arg0,int arg1,int arg2);
		void update(int arg);
	}
}
