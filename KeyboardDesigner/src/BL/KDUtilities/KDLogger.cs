using System;
using System.IO;
using System.Threading;
using System.Windows.Forms;
using KeyboardDesigner.BL.Language;
using KeyboardDesigner.UI.Forms;

namespace KeyboardDesigner.BL.KDUtilities
{
	/// <summary>
	/// Write all the operation into the log file
	/// </summary>
	internal class KDLogger
	{
        /// <summary>
        /// The log sits in a fixed folder under a fixed name, so each run replaces the previous
        /// run's log rather than appending to it.
        /// </summary>
        private const string logFileName= "KeyboardDesigner.log";
		private static StreamWriter LogWriter;
		private static bool	IsWorking;
		private static readonly object delayMessageBoxSync = new object();

		/// <summary>
		/// Create the log file
		/// </summary>
		public static void InitializeLogger()
		{
			try 
			{
				// A second call does nothing once a writer is open, so the log is never deleted
				// while it is still being written.
				if(IsWorking)
                {
					return;
                }
                // The old log is removed first, which means only the current session's entries are
                // kept.
                if(File.Exists(Utils.GetFile(PathDir.COMMON_DORMETO_KD_PATH,logFileName)))
                {
                    File.Delete(Utils.GetFile(PathDir.COMMON_DORMETO_KD_PATH,logFileName));
                }
                // Any I/O, path or permission failure below leaves IsWorking false, and the
                // application then runs with logging silently turned off.
                LogWriter = new StreamWriter(Utils.GetFile(PathDir.COMMON_DORMETO_KD_PATH,logFileName));
				IsWorking = true;
			}
            catch (IOException) { }
			catch (ArgumentException) { }
			catch (NotSupportedException) { }
			catch (UnauthorizedAccessException) { }
		}

        /// <summary>
		/// Write information and date/time or the current logical thread to the 
		/// application log.
		/// </summary>
        /// <param name="Message"></param>
        public static void WriteEntry(string Message)
        {
            // Entries are dropped without error until InitializeLogger has succeeded.
            if (!IsWorking)
            {
				return;
            }
            LogWriter.WriteLine(
                DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss: ", KDGlobal.FormatProvider) +
                Message);

            // Each entry is flushed at once, so the log file is complete up to the last line even
            // if the process ends abruptly.
            LogWriter.Flush();
        }

		/// <summary>
		/// Writes the log entry for an exception.
		/// </summary>
		/// <param name="e">The e.</param>
		public static void WriteException(Exception e)
		{
			WriteEntry(e.Message);
			WriteEntry(e.StackTrace);
		}

		/// <summary>
		/// Raises the error.
		/// </summary>
		/// <param name="messageToTranslate">The message to translate.</param>
		/// <param name="messageToAppend">The message to append.</param>
		public static void RaiseError(string messageToTranslate) { RaiseError(messageToTranslate, string.Empty); }

		public static void RaiseError(string messageToTranslate, string messageToAppend)
		{
			RaiseError(messageToTranslate, messageToAppend, null, null);
		}

		/// <summary>
		/// Raises the error.
		/// </summary>
		/// <param name="messageToTranslate">The message to translate.</param>
		/// <param name="messageToAppend">The message to append.</param>
		/// <param name="errorCaught">The error caught.</param>
		/// <param name="module">The module.</param>
		public static void RaiseError(string messageToTranslate, string messageToAppend, Exception errorCaught, object module)
		{
			// The entry is logged before the box is shown, because the box is modal and blocks
			// until dismissed. Only messageToTranslate goes through translation; messageToAppend
			// is shown as given.
			WriteEntry(messageToTranslate + " " + messageToAppend + (module != null ? (" at " + module.GetType().Name) : string.Empty));
			ShowMessageBox(messageToTranslate, messageToAppend);
			if (errorCaught != null)
			{
				WriteException(errorCaught);
			}
		}

		/// <summary>
		/// Shows the message box.
		/// </summary>
		/// <param name="messageType">Type of the message.</param>
		/// <returns></returns>
		public static KDMessageBoxResult ShowMessageBox(KDMessageType messageType)
		{
			return ShowMessageBox(KDGlobal.GetKDMessage(messageType),
				KDMessageBoxButtons.OKONLY,
				KDMessageBoxIcon.INFORMATION,
				KDMessageBoxResult.OK);
		}

		/// <summary>
		/// Shows the message box.
		/// </summary>
		/// <param name="messageToTranslate">The message to translate.</param>
		/// <param name="messageToAppend">The message to append.</param>
		/// <returns></returns>
        public static KDMessageBoxResult ShowMessageBox(string messageToTranslate, string messageToAppend)
		{
			return ShowMessageBox(messageToTranslate, messageToAppend, KDMessageBoxButtons.OKONLY, KDMessageBoxIcon.INFORMATION, KDMessageBoxResult.OK);
		}

		/// <summary>
		/// Shows the message box.
		/// </summary>
		/// <param name="messageToTranslate">The message to translate.</param>
		/// <param name="messageToAppend">The message to append.</param>
		/// <param name="buttons">The buttons.</param>
		/// <param name="icon">The icon.</param>
		/// <returns></returns>
        public static KDMessageBoxResult ShowMessageBox(string messageToTranslate, string messageToAppend, KDMessageBoxButtons buttons, KDMessageBoxIcon icon, KDMessageBoxResult defaultResponse)
		{
			// Only the first part is translated, so for messageToTranslate "FILE NOT FOUND" and
			// messageToAppend "a.xml" the text is the translation followed by " a.xml".
			return ShowMessageBox(LanguageManager.GetScreenText(messageToTranslate) + " " + messageToAppend,
				buttons, 
				icon,
				defaultResponse);
		}

		/// <summary>
		/// Shows the message box.
		/// </summary>
		/// <param name="message">The message.</param>
		/// <returns></returns>
		private static KDMessageBoxResult ShowMessageBox(string message, KDMessageBoxButtons buttons, KDMessageBoxIcon icon, KDMessageBoxResult defaultResponse)
		{
			return ShowMessageBox(GetMainForm(), message, LanguageManager.GetScreenText("KEYBOARD DESIGNER"),
				buttons, 
				icon,
				defaultResponse);
		}

		/// <summary>
		/// Gets the main form.
		/// </summary>
		/// <returns></returns>
		public static Form GetMainForm()
		{
			// The first open form, or its parent when it has one, owns the box; with no open forms
			// the box is shown without an owner.
			if(Application.OpenForms.Count > 0)
			{
				if(Application.OpenForms[0].ParentForm != null)
				{
					return Application.OpenForms[0].ParentForm;
				}
				return Application.OpenForms[0];
			}
			else
			{
				return null;
			}
		}

		/// <summary>
		/// Shows the message box.
		/// </summary>
		/// <param name="owner">The owner.</param>
		/// <param name="message">The message.</param>
		/// <param name="title">The title.</param>
		/// <param name="icon">The icon.</param>
		/// <param name="defaultResponse"></param>
		/// <returns></returns>
		private static KDMessageBoxResult ShowMessageBox(Control owner, string message, string title, 
			KDMessageBoxButtons buttons, KDMessageBoxIcon icon, KDMessageBoxResult defaultResponse)
		{
			// A call from a worker thread is marshalled onto the owner's UI thread, and the call
			// blocks until the user answers.
			if(owner != null && owner.InvokeRequired)
			{
				try
				{
					return (KDMessageBoxResult)owner.Invoke(new ReturnInvoker<KDMessageBoxResult>(() => 
						ShowMessageBox(owner, message, title, buttons, icon, defaultResponse)));
				}
				catch (ObjectDisposedException)
				{
					// If the owner was disposed in the meantime, the box is shown on the calling
					// thread without an owner.
					owner = null;
				}
			}
			if (owner != null)
			{
				return KDMessageBox.ShowMessageBox(owner, message, title, buttons, icon, defaultResponse);
			}
			return KDMessageBox.ShowMessageBox(null, message, title, buttons, icon, defaultResponse);
		}

		/// <summary>
		/// Display the delayed message box
		/// </summary>
		/// <param name="messageToTranslate"></param>
		/// <param name="messageToAppend"></param>
		public static void DelayedMessageBox(string messageToTranslate, string messageToAppend)
		{
			// This shows the box straight away; it does not wait for ShowDelayedMessageBox.
			PrivateDelayedMessageBox(messageToTranslate, messageToAppend);
		}

		/// <summary>
		/// private method
		/// </summary>
		/// <param name="messageToTranslate"></param>
		/// <param name="messageToAppend"></param>
		private static void PrivateDelayedMessageBox(string messageToTranslate, string messageToAppend)
		{
			ShowMessageBox(messageToTranslate, messageToAppend);
		}

		/// <summary>
		/// Worker method for displaying the delayed message box
		/// </summary>
		public static void ShowDelayedMessageBox()
		{
			// This wakes every thread that waits on delayMessageBoxSync; no waiter is shown here.
			lock (delayMessageBoxSync)
			{
				//kick off the message box
				Monitor.PulseAll(delayMessageBoxSync);
			}
		}
	}
}
