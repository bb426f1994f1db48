/*
 * Wraps a Java object in a tasks subpackage that reports a task's state, an error code string and
 * a completion percentage. Each value is read through a JNI instance call when asked for.
 */
using System;
using Caffeine.Jni;
namespace com.dormeto.scaleupgrader {
  public class TaskStateAndPercentComplete : java.lang.Object {
    static readonly JClass clazz = JClass.ForName ("com/dormeto/scaleupgrader/tasks/TaskStateAndPercentComplete");
    static readonly JConstructor ctor0 = clazz.GetConstructor ("()V");
    static readonly JMethod getState_mid0 = clazz.GetMethod ("getState", "()Lcom/dormeto/scaleupgrader/tasks/ITask$TASK_STATE;");
    static readonly JMethod getErrorCode_mid1 = clazz.GetMethod ("getErrorCode", "()Ljava/lang/String;");
    static readonly JMethod getPercentComplete_mid2 = clazz.GetMethod ("getPercentComplete", "()I");
    public TaskStateAndPercentComplete () : base (ctor0) {}
    protected TaskStateAndPercentComplete (JConstructor ctr, params object[] args) : base (ctr, args) {}
    public TaskStateAndPercentComplete (JObject other) : base (other) {}
    public static JClass JClass {
      get {
        return clazz;
      }
    }
    /// <summary>
    /// The Java nested type ITask$TASK_STATE maps to the C# type ITask.TASK_STATE, and each call
    /// wraps the returned reference in a new instance.
    /// </summary>
    public virtual global::com.dormeto.scaleupgrader.ITask.TASK_STATE getState ()
    {
      return new com.dormeto.scaleupgrader.ITask.TASK_STATE (getState_mid0.CallObject (this));
    }
    public virtual java.lang.String getErrorCode ()
    {
      return new java.lang.String (getErrorCode_mid1.CallObject (this));
    }
    public virtual int getPercentComplete ()
    {
      // Returned as Java gives it; any range rule for the percentage lives on the Java side.
      var _rc = getPercentComplete_mid2.CallInt (this);
      return _rc;
    }
  } // TaskStateAndPercentComplete
} //namespace
