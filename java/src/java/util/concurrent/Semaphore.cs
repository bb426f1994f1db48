/*
 * Proxies a Java counting semaphore for C# callers. The static constructor resolves the class, its
 * two constructors and one ID per overload, and each instance method forwards to Java, so permits
 * and waiting threads live entirely in the Java object. Blocking calls such as acquire hold the
 * calling thread inside the Java call until permits are available. The overloads differ only by
 * descriptor, so the C# overload a caller picks decides which ID, and therefore which Java
 * overload, runs.
 */
using Caffeine.Jni;
namespace java.util.concurrent
{
  public class Semaphore : java.lang.Object, java.io.Serializable
  {
    private static readonly JClass clazz;
    private static readonly JConstructor ctor0;
    private static readonly JConstructor ctor1;
    private static readonly JMethod getQueueLength_mid0;
    private static readonly JMethod hasQueuedThreads_mid1;
    private static readonly JMethod isFair_mid2;
    private static readonly JMethod release_mid3;
    private static readonly JMethod release_mid4;
    private static readonly JMethod acquire_mid5;
    private static readonly JMethod acquire_mid6;
    private static readonly JMethod tryAcquire_mid7;
    private static readonly JMethod tryAcquire_mid8;
    private static readonly JMethod tryAcquire_mid9;
    private static readonly JMethod tryAcquire_mid10;
    private static readonly JMethod acquireUninterruptibly_mid11;
    private static readonly JMethod acquireUninterruptibly_mid12;
    private static readonly JMethod availablePermits_mid13;
    private static readonly JMethod drainPermits_mid14;
    private static readonly JMethod toString_mid15;
    static Semaphore()
    {
      clazz = JClass.ForName("java/util/concurrent/Semaphore");
      // "(I)V" takes the initial permit count; "(IZ)V" adds a fairness flag which, when true,
      // makes waiting threads get permits first in, first out.
      ctor0 = clazz.GetConstructor("(I)V");
      ctor1 = clazz.GetConstructor("(IZ)V");
      getQueueLength_mid0 = clazz.GetMethod("getQueueLength", "()I");
      hasQueuedThreads_mid1 = clazz.GetMethod("hasQueuedThreads", "()Z");
      isFair_mid2 = clazz.GetMethod("isFair", "()Z");
      release_mid3 = clazz.GetMethod("release", "(I)V");
      release_mid4 = clazz.GetMethod("release", "()V");
      acquire_mid5 = clazz.GetMethod("acquire", "()V");
      acquire_mid6 = clazz.GetMethod("acquire", "(I)V");
      tryAcquire_mid7 = clazz.GetMethod("tryAcquire", "(IJLjava/util/concurrent/TimeUnit;)Z");
      tryAcquire_mid8 = clazz.GetMethod("tryAcquire", "(I)Z");
      tryAcquire_mid9 = clazz.GetMethod("tryAcquire", "(JLjava/util/concurrent/TimeUnit;)Z");
      tryAcquire_mid10 = clazz.GetMethod("tryAcquire", "()Z");
      acquireUninterruptibly_mid11 = clazz.GetMethod("acquireUninterruptibly", "()V");
      acquireUninterruptibly_mid12 = clazz.GetMethod("acquireUninterruptibly", "(I)V");
      availablePermits_mid13 = clazz.GetMethod("availablePermits", "()I");
      drainPermits_mid14 = clazz.GetMethod("drainPermits", "()I");
      toString_mid15 = clazz.GetMethod("toString", "()Ljava/lang/String;");
    }
    /// <summary>
    /// arg0 is the starting number of permits.
    /// </summary>
    public Semaphore(int arg0) : base(ctor0, new object[]
    {
      arg0
    })
    {
    }
    public Semaphore(int arg0, bool arg1) : base(ctor1, new object[]
    {
      arg0,
      arg1
    })
    {
    }
    /// <summary>
    /// Lets subclasses call any resolved constructor with their own arguments.
    /// </summary>
    protected Semaphore(JConstructor ctr, params object[] args) : base(ctr, args)
    {
    }
    public Semaphore(JObject other) : base(other)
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
    /// This method and hasQueuedThreads are not virtual, so subclasses cannot override them, unlike
    /// the other members.
    /// </summary>
    public int getQueueLength()
    {
      var _result = getQueueLength_mid0.CallInt(this);
      return _result;
    }
    public bool hasQueuedThreads()
    {
      var _result = hasQueuedThreads_mid1.CallBoolean(this);
      return _result;
    }
    public virtual bool isFair()
    {
      var _result = isFair_mid2.CallBoolean(this);
      return _result;
    }
    public virtual void release(int arg0)
    {
      // Adds arg0 permits in one step; releasing 3 on a semaphore with 0 available lets up to
      // three waiting single-permit acquirers proceed.
      release_mid3.CallVoid(this, new object[] { arg0 });
    }
    public virtual void release()
    {
      release_mid4.CallVoid(this);
    }
    public virtual void acquire()
    {
      acquire_mid5.CallVoid(this);
    }
    public virtual void acquire(int arg0)
    {
      acquire_mid6.CallVoid(this, new object[] { arg0 });
    }
    /// <summary>
    /// Tries to take arg0 permits, waiting up to arg1 units of arg2; returns false if they were not
    /// all available in time, in which case none are taken.
    /// </summary>
    public virtual bool tryAcquire(int arg0, long arg1, java.util.concurrent.TimeUnit arg2)
    {
      var _result = tryAcquire_mid7.CallBoolean(this, new object[] { arg0, arg1, arg2 });
      return _result;
    }
    public virtual bool tryAcquire(int arg0)
    {
      // Does not wait: with 2 permits available, tryAcquire(3) returns false and leaves the count
      // at 2.
      var _result = tryAcquire_mid8.CallBoolean(this, new object[] { arg0 });
      return _result;
    }
    public virtual bool tryAcquire(long arg0, java.util.concurrent.TimeUnit arg1)
    {
      var _result = tryAcquire_mid9.CallBoolean(this, new object[] { arg0, arg1 });
      return _result;
    }
    public virtual bool tryAcquire()
    {
      var _result = tryAcquire_mid10.CallBoolean(this);
      return _result;
    }
    public virtual void acquireUninterruptibly()
    {
      // Waits for a permit like acquire, but Java ignores interrupts during the wait.
      acquireUninterruptibly_mid11.CallVoid(this);
    }
    public virtual void acquireUninterruptibly(int arg0)
    {
      acquireUninterruptibly_mid12.CallVoid(this, new object[] { arg0 });
    }
    public virtual int availablePermits()
    {
      var _result = availablePermits_mid13.CallInt(this);
      return _result;
    }
    /// <summary>
    /// Takes every permit available at that moment and returns how many; with 4 available it
    /// returns 4, and availablePermits then returns 0.
    /// </summary>
    public virtual int drainPermits()
    {
      var _result = drainPermits_mid14.CallInt(this);
      return _result;
    }
    public override java.lang.String toString()
    {
      var _result = new java.lang.String(toString_mid15.CallObject(this));
      return _result;
    }
  }
}
