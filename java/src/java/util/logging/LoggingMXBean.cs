/*
 * Management interface that lists loggers by name and reads or sets their levels as strings.
 */
using System;
using System.Collections.Generic;
namespace java.util.logging
{
	public interface LoggingMXBean
	{
		java.util.List getLoggerNames();
		java.lang.String getLoggerLevel(java.lang.String arg);
		java.lang.String getParentLoggerName(java.lang.String arg);
		void setLoggerLevel(java.lang.String arg0,java.lang.String arg1);
	}
}
