/*
 * Proxies a Java reentrant mutual-exclusion lock. The static constructor resolves the class, two
 * constructors and one method ID per member, and each C# method forwards to Java, so ownership,
 * hold counts and the queue of waiting threads are all kept in the Java object. Locking is tied to
 * the Java thread that makes the call, so each lock_ must be matched by an unlock from the same
 * thread. Conditions from newCondition come back wrapped in ConditionJNIImpl and can be passed
 * back into getWaitQueueLength and hasWaiters.
 */
using Caffeine.Jni;
namespace java.util.concurrent.locks
{
  public class ReentrantLock : java.lang.Object, java.util.concurrent.locks.Lock, java.io.Serializable
  {
    private static readonly JClass clazz;
    private static readonly JConstructor ctor0;
    private static readonly JConstructor ctor1;
    private static readonly JMethod lock_mid0;
    private static readonly JMethod unlock_mid1;
    private static readonly JMethod tryLock_mid2;
    private static readonly JMethod tryLock_mid3;
    private static readonly JMethod getHoldCount_mid4;
    private static readonly JMethod getQueueLength_mid5;
    private static readonly JMethod getWaitQueueLength_mid6;
    private static readonly JMethod hasQueuedThread_mid7;
    private static readonly JMethod hasQueuedThreads_mid8;
    private static readonly JMethod hasWaiters_mid9;
    private static readonly JMethod isFair_mid10;
    private static readonly JMethod isHeldByCurrentThread_mid11;
    private static readonly JMethod isLocked_mid12;
    private static readonly JMethod lockInterruptibly_mid13;
    private static readonly JMethod newCondition_mid14;
    private static readonly JMethod toString_mid15;
    static ReentrantLock()
    {
      clazz = JClass.ForName("java/util/concurrent/locks/ReentrantLock");
      ctor0 = clazz.GetConstructor("()V");
      // "(Z)V" takes the fairness flag used by the second public constructor.
      ctor1 = clazz.GetConstructor("(Z)V");
      lock_mid0 = clazz.GetMethod("lock", "()V");
      unlock_mid1 = clazz.GetMethod("unlock", "()V");
      tryLock_mid2 = clazz.GetMethod("tryLock", "()Z");
      tryLock_mid3 = clazz.GetMethod("tryLock", "(JLjava/util/concurrent/TimeUnit;)Z");
      getHoldCount_mid4 = clazz.GetMethod("getHoldCount", "()I");
      getQueueLength_mid5 = clazz.GetMethod("getQueueLength", "()I");
      getWaitQueueLength_mid6 = clazz.GetMethod("getWaitQueueLength", "(Ljava/util/concurrent/locks/Condition;)I");
      hasQueuedThread_mid7 = clazz.GetMethod("hasQueuedThread", "(Ljava/lang/Thread;)Z");
      hasQueuedThreads_mid8 = clazz.GetMethod("hasQueuedThreads", "()Z");
      hasWaiters_mid9 = clazz.GetMethod("hasWaiters", "(Ljava/util/concurrent/locks/Condition;)Z");
      isFair_mid10 = clazz.GetMethod("isFair", "()Z");
      isHeldByCurrentThread_mid11 = clazz.GetMethod("isHeldByCurrentThread", "()Z");
      isLocked_mid12 = clazz.GetMethod("isLocked", "()Z");
      lockInterruptibly_mid13 = clazz.GetMethod("lockInterruptibly", "()V");
      newCondition_mid14 = clazz.GetMethod("newCondition", "()Ljava/util/concurrent/locks/Condition;");
      toString_mid15 = clazz.GetMethod("toString", "()Ljava/lang/String;");
    }
    public ReentrantLock() : base(ctor0, new object[]
    {
    })
    {
    }
    public ReentrantLock(bool arg0) : base(ctor1, new object[]
    {
      arg0
    })
    {
    }
    protected ReentrantLock(JConstructor ctr, params object[] args) : base(ctr, args)
    {
    }
    public ReentrantLock(JObject other) : base(other)
    {
    }
    public static JClass JClass
    {
      get
      {
        return clazz;
      }
    }
    /// <summary>
    /// Forwards to the Java method named lock, which blocks until the lock is free or is already
    /// held by the calling thread.
    /// </summary>
    public virtual void lock_()
    {
      lock_mid0.CallVoid(this);
    }
    public virtual void unlock()
    {
      // Each unlock undoes one lock; Java rejects the call if the calling thread does not hold the
      // lock.
      unlock_mid1.CallVoid(this);
    }
    public virtual bool tryLock()
    {
      // Takes the lock only if it is free right now; Java lets this untimed form ignore the
      // fairness setting.
      var _result = tryLock_mid2.CallBoolean(this);
      return _result;
    }
    public virtual bool tryLock(long arg0, java.util.concurrent.TimeUnit arg1)
    {
      var _result = tryLock_mid3.CallBoolean(this, new object[] { arg0, arg1 });
      return _result;
    }
    public virtual int getHoldCount()
    {
      // Counts nested holds by the calling thread: after lock_ twice it returns 2, after one
      // unlock it returns 1, and the lock is released only at 0.
      var _result = getHoldCount_mid4.CallInt(this);
      return _result;
    }
    /// <summary>
    /// This method, hasQueuedThread, hasQueuedThreads and isFair are not virtual here, so
    /// subclasses cannot override them.
    /// </summary>
    public int getQueueLength()
    {
      var _result = getQueueLength_mid5.CallInt(this);
      return _result;
    }
    /// <summary>
    /// Java expects a Condition created by this lock's newCondition, and requires the caller to
    /// hold the lock.
    /// </summary>
    public virtual int getWaitQueueLength(java.util.concurrent.locks.Condition arg0)
    {
      var _result = getWaitQueueLength_mid6.CallInt(this, new object[] { arg0 });
      return _result;
    }
    public bool hasQueuedThread(java.lang.Thread arg0)
    {
      var _result = hasQueuedThread_mid7.CallBoolean(this, new object[] { arg0 });
      return _result;
    }
    public bool hasQueuedThreads()
    {
      var _result = hasQueuedThreads_mid8.CallBoolean(this);
      return _result;
    }
    public virtual bool hasWaiters(java.util.concurrent.locks.Condition arg0)
    {
      var _result = hasWaiters_mid9.CallBoolean(this, new object[] { arg0 });
      return _result;
    }
    public bool isFair()
    {
      var _result = isFair_mid10.CallBoolean(this);
      return _result;
    }
    public virtual bool isHeldByCurrentThread()
    {
      var _result = isHeldByCurrentThread_mid11.CallBoolean(this);
      return _result;
    }
    public virtual bool isLocked()
    {
      var _result = isLocked_mid12.CallBoolean(this);
      return _result;
    }
    public virtual void lockInterruptibly()
    {
      // Behaves like lock_, but Java abandons the wait if the calling thread is interrupted.
      lockInterruptibly_mid13.CallVoid(this);
    }
    public virtual java.util.concurrent.locks.Condition newCondition()
    {
      var _result = new ConditionJNIImpl(newCondition_mid14.CallObject(this));
      return _result;
    }
    public override java.lang.String toString()
    {
      var _result = new java.lang.String(toString_mid15.CallObject(this));
      return _result;
    }
  }
}
