/*
 * Appends timestamped messages, each tagged with a class name, to one shared text file. The trace
 * switch, the list of enabled classes, the file state and the mutex are static, so all instances
 * share them. Each write runs under the mutex: it opens the file, writes one line if both the
 * class filter and the level allow it, then closes the file. The first write in the process
 * creates or truncates the file, and later writes append to it.
 */
using System;
using System.Collections;
using System.Diagnostics;
using System.IO;
using System.Windows.Forms;
using System.Threading;
using System.Globalization;

namespace LabelDesigner
{
	public class TraceLog
	{

		private string className = "";
		/// <summary>
		/// Created by the first constructor call; the Level property dereferences it, so a TraceLog
		/// must exist before Level is used.
		/// </summary>
		static private TraceSwitch traceSwitch;
		static private ArrayList logClasses = new ArrayList ();
		static private StreamWriter logFile;
		/// <summary>
		/// Stays empty until the first write, and then tells later writes to append instead of
		/// truncate.
		/// </summary>
		static private String filename = "";
		static private string logName = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) 
			+ "\\Gardevan Telbevio\\Label Designer\\log.txt";
		static private bool logAll = false;
		/// <summary>
		/// The mutex is unnamed, so it serializes threads of this process only.
		/// </summary>
		static private Mutex mutex;

		public TraceLog(String className)
		{
			this.className = className;
			if(traceSwitch == null)
			{
				traceSwitch = new TraceSwitch("LabelDesigner", "");
			}

			if(mutex == null)
			{
				mutex = new Mutex();
			}
		}

		public void WriteInfo(String message)
		{
			WriteLog(TraceLevel.Info, message);
		}

		public void WriteError(String message)
		{
			WriteLog(TraceLevel.Error, message);
		}

		public void WriteWarning(String message)
		{
			WriteLog(TraceLevel.Warning, message);
		}

		private void WriteLog(TraceLevel traceLevel, String message)
		{
			// WaitOne blocks until the mutex is acquired; each path below releases it once,
			// whether through the early return, normal completion, or the catch before rethrowing.
			if(true == mutex.WaitOne())
			{
				try
				{
				// logFile is set back to null after every write, so this branch runs on every
				// call.
				if(logFile == null)
				{
					if(!logAll)
					{
						if(false == logClasses.Contains(className))
						{
							mutex.ReleaseMutex();
							return;
						}
					}
                    
                    if (filename.Equals(""))
					{
						//Check if the log directory is there, create it if it does not exist.
						if(!Directory.Exists(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) 
							+ "\\Gardevan Telbevio\\Label Designer"))
						{
							Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) 
								+ "\\Gardevan Telbevio\\Label Designer");
						}
						// CreateText truncates any existing file, so each process starts a fresh
						// log.
						logFile = File.CreateText(LogName);
						filename = LogName;
					}
					else
					{
						logFile = File.AppendText(LogName);				
					}
				}

				// TraceLevel grows from Error to Info and Verbose, so a switch set to Warning
				// writes Error and Warning messages but not Info.
				if(traceLevel <= traceSwitch.Level)
				{
					logFile.WriteLine("<" 
						+ DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss:fffffff", CultureInfo.InvariantCulture) 
						+ " : " + className + "> " + message);
					logFile.Flush();
				}
				logFile.Close();
				logFile = null;
				mutex.ReleaseMutex();
				}
				catch
				{
					// Closes the file quietly, releases the mutex and rethrows, so a failure
					// leaves neither the file nor the mutex held.
					if(logFile != null)
					{
						try
						{
							logFile.Close();
						}
						catch(Exception)
						{
						}
						logFile = null;
					}
					mutex.ReleaseMutex();
					throw;
				}
			}
		}

		static public bool LogAllClasses
		{
			get
			{
				return logAll;
			}
			set
			{
				logAll = value;
			}
		}

		static public TraceLevel Level
		{
			set
			{
				traceSwitch.Level = value;
			}
			get
			{
				return traceSwitch.Level;
			}
		}

		static public void EnableLoggingForClass(String value)
		{
			if(!logClasses.Contains(value))
			{
				logClasses.Add(value);
			}
		}

		static public String LogName
		{
			set
			{
				// A null or empty value is ignored. After the first write, setting a new path
				// makes later writes append to that path.
				if(value != null && !value.Equals(""))
				{
					logName = value;
				}
			}
			get
			{
				return logName;
			}
		}

		/// <summary>
		/// Runs handle.exe from the working directory with fixed arguments and logs its output
		/// between marker lines; when the file is absent it returns without logging.
		/// </summary>
		public void dumpOpenFileHandles(String prefix)
		{
			if(!File.Exists ("handle.exe"))
			{
				return;
			}
			Process p = new Process ();
			p.StartInfo.FileName = "handle.exe";
			p.StartInfo.Arguments = "/accepteula -p testharness.exe";
			p.StartInfo.WindowStyle = ProcessWindowStyle.Maximized;
			p.StartInfo.UseShellExecute = false;
			p.StartInfo.RedirectStandardOutput = true;

			p.Start ();
			// Output is read to the end before WaitForExit, so a full redirected stdout buffer
			// cannot stall the child while the parent waits.
			string output = p.StandardOutput.ReadToEnd ();
			WriteInfo ("=========HANDLE:" + prefix + "========");
			WriteInfo (output);
			WriteInfo ("=========END-HANDLE:" + prefix + "========");

			p.WaitForExit ();
		}

	}
}
