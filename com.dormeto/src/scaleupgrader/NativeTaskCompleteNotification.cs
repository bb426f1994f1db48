using System;
using Caffeine.Jni;

namespace com.dormeto.scaleupgrader
{
	/// <summary>
	/// Bridges Java task-completion callbacks to a C# event. Live instances are keyed by the task
	/// handle's toString text.
	/// </summary>
	public class NativeTaskCompleteNotification : global::java.lang.Object, com.dormeto.scaleupgrader.ITaskCompleteNotification
	{
		private static readonly JClass clazz = JClass.ForName("com/dormeto/scaleupgrader/tasks/NativeTaskCompleteNotification");
		private static readonly JConstructor ctor0 = clazz.GetConstructor("(Lcom/dormeto/scaleupgrader/tasks/TaskHandle;)V"); // public NativeTaskCompleteNotification(com.dormeto.scaleupgrader.tasks.TaskHandle arg0)
		private static readonly JMethod taskComplete_mid0 = clazz.GetMethod("taskComplete", "(Lcom/dormeto/scaleupgrader/tasks/TaskHandle;)V");
		private static readonly JMethod isComplete_mid1 = clazz.GetMethod("isComplete", "()Z");
		private static readonly JMethod requestedHandle_mid2 = clazz.GetMethod("requestedHandle", "()Lcom/dormeto/scaleupgrader/tasks/TaskHandle;");
		private static readonly JMethod notifiedHandle_mid3 = clazz.GetMethod("notifiedHandle", "()Lcom/dormeto/scaleupgrader/tasks/TaskHandle;");
		/// <summary>
		/// Held in a static field so the delegate that native code calls is never
		/// garbage-collected.
		/// </summary>
		private static readonly onTaskCompleteDelegate fptr = new onTaskCompleteDelegate(onTaskComplete);

		/// <summary>
		/// Registration runs once per process, when the type is first used, before any instance can
		/// be notified.
		/// </summary>
		static NativeTaskCompleteNotification()
		{
			// Register native hook for notifying us when tasks are complete
			var info = new JClass.DelegateInfo("onTaskComplete", fptr, "(Lcom/dormeto/scaleupgrader/tasks/TaskHandle;)V");
			clazz.RegisterNatives(info);
		}

		public event TaskCompleteEventHandler TaskCompleteEvent;
		public delegate void TaskCompleteEventHandler(TaskHandle handle);
		private delegate void onTaskCompleteDelegate(IntPtr JNIEnvPtr, IntPtr jclass, IntPtr jhandle);
		/// <summary>
		/// Called from Java on a JNI thread. Exceptions are swallowed because they must not cross
		/// back into native code.
		/// </summary>
		private static void onTaskComplete(IntPtr JNIEnvPtr, IntPtr jclass, IntPtr jhandle)
		{
			try
			{
				// Create a JObject from the taskhandle's jobject pointer (managed code owns this jobject wrapper, and must be disposed)
				var handle = new TaskHandle(new JObject(jhandle));
				// Get task id string
				string id = (string)handle.toString();
				// The id string is already copied into managed memory, so the handle wrapper can
				// be released at once.
				handle.Dispose();

				handle = null;
				NativeTaskCompleteNotification notifier = null;

				// Check to see if we're actively waiting for this task to complete
				lock (g_activeNotifiers)
				{
					if (g_activeNotifiers.TryGetValue(id, out notifier))
						// Remove from our notification list *first* so we can allow re-entrant registration
						g_activeNotifiers.Remove(id);
				}
				if (notifier != null)
				{
					// Notify user
					notifier.taskComplete(null);
				}
			}
			catch (Exception)
			{
			}
		}

		/// <summary>
		/// This constructor does not register the instance. Call registerTaskCompleteNotification,
		/// otherwise the callback will never find it.
		/// </summary>
		public NativeTaskCompleteNotification(com.dormeto.scaleupgrader.TaskHandle arg0) : base(ctor0, new object[]{arg0})
		{
		}

		/// <summary>
		/// Access to the dictionary is locked, and Add throws if a handle id is already registered, so
		/// only one pending notifier may exist per task.
		/// </summary>
		static System.Collections.Generic.Dictionary<string, NativeTaskCompleteNotification> g_activeNotifiers = new System.Collections.Generic.Dictionary<string, NativeTaskCompleteNotification>();
		internal void registerTaskCompleteNotification(TaskHandle handle)
		{
			string id = (string)handle.toString();
			lock (g_activeNotifiers)
				g_activeNotifiers.Add(id, this);
		}

		protected NativeTaskCompleteNotification(JConstructor ctr, params object[] args) : base(ctr, args)
		{
			// Registers straight after construction using the Java-side requested handle. A
			// duplicate handle makes the constructor throw.
			string id = (string)this.requestedHandle().toString();
			lock (g_activeNotifiers)
				g_activeNotifiers.Add(id, this);
		}

		public NativeTaskCompleteNotification(JObject other) : base(other)
		{
			string id = (string)this.requestedHandle().toString();
			lock (g_activeNotifiers)
				g_activeNotifiers.Add(id, this);
		}

		public static global::Caffeine.Jni.JClass JClass
		{
			get
			{
				return clazz;
			}
		}

		/// <summary>
		/// Only raises the C# event. The callback passes null, so handlers must not rely on the
		/// argument.
		/// </summary>
		public virtual void taskComplete(com.dormeto.scaleupgrader.TaskHandle arg0)
		{
			if (TaskCompleteEvent != null)
				TaskCompleteEvent(arg0);
		}
		public virtual bool isComplete()
		{
			return isComplete_mid1.CallBoolean(this);
		}
		public virtual global::com.dormeto.scaleupgrader.TaskHandle requestedHandle()
		{
			return new global::com.dormeto.scaleupgrader.TaskHandle(requestedHandle_mid2.CallObject(this));
		}
		public virtual global::com.dormeto.scaleupgrader.TaskHandle notifiedHandle()
		{
			return new global::com.dormeto.scaleupgrader.TaskHandle(notifiedHandle_mid3.CallObject(this));
		}
	}
}
