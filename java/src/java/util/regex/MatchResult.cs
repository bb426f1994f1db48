/*
 * Read-only result of a regex match. Group 0 is the whole match, and end is exclusive.
 */
using System;
namespace java.util.regex
{
	public interface MatchResult
	{
		java.lang.String group();
		java.lang.String group(int arg);
		int start(int arg0);
		int start();
		int end(int arg);
		int end();
		int groupCount();
	}
}
