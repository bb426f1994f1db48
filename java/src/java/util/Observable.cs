/*
 * Proxy for Java java.util.Observable that either creates a new Java Observable or wraps an
 * existing one, and forwards observer registration and notification through JNI. Method IDs are
 * resolved once in the static constructor, and the two notifyObservers overloads are told apart
 * only by their descriptors.
 */
using Caffeine.Jni;

namespace java.util
{
  public class Observable : java.lang.Object
  {
    private static readonly JClass clazz;
    private static readonly JConstructor ctor0;
    private static readonly JMethod addObserver_mid0;
    private static readonly JMethod countObservers_mid1;
    private static readonly JMethod deleteObserver_mid2;
    private static readonly JMethod deleteObservers_mid3;
    private static readonly JMethod hasChanged_mid4;
    private static readonly JMethod notifyObservers_mid5;
    private static readonly JMethod notifyObservers_mid6;
    static Observable()
    {
      clazz = JClass.ForName("java/util/Observable");
      ctor0 = clazz.GetConstructor("()V");
      addObserver_mid0 = clazz.GetMethod("addObserver", "(Ljava/util/Observer;)V");
      countObservers_mid1 = clazz.GetMethod("countObservers", "()I");
      deleteObserver_mid2 = clazz.GetMethod("deleteObserver", "(Ljava/util/Observer;)V");
      deleteObservers_mid3 = clazz.GetMethod("deleteObservers", "()V");
      hasChanged_mid4 = clazz.GetMethod("hasChanged", "()Z");
      // Descriptor (Object)V is the overload that carries an argument to each observer's update
      // call; the ()V form below sends none.
      notifyObservers_mid5 = clazz.GetMethod("notifyObservers", "(Ljava/lang/Object;)V");
      notifyObservers_mid6 = clazz.GetMethod("notifyObservers", "()V");
    }
    public Observable()
      : base(ctor0, new object[] { })
    {
    }
    protected Observable(JConstructor ctr, params object [] args) : base(ctr, args) { }
    public Observable(JObject other) : base(other) { }
    public static JClass JClass { get { return clazz; } }
    /// <summary>
    /// The Observer is passed through as is; Java's addObserver ignores an observer that is already
    /// registered and rejects null with NullPointerException.
    /// </summary>
    public virtual void addObserver(Observer arg0)
    {
      addObserver_mid0.CallVoid(this, arg0);
    }
    public virtual int countObservers()
    {
      /* DIRECT */int __res = countObservers_mid1.CallInt(this);
      return __res;
    }
    public virtual void deleteObserver(Observer arg0)
    {
      deleteObserver_mid2.CallVoid(this, arg0);
    }
    public virtual void deleteObservers()
    {
      deleteObservers_mid3.CallVoid(this);
    }
    /// <summary>
    /// On the Java side, notifyObservers only calls observers while hasChanged reports true, and it
    /// clears that flag when it does.
    /// </summary>
    public virtual bool hasChanged()
    {
      /* DIRECT */bool __res = hasChanged_mid4.CallBoolean(this);
      return __res;
    }
    public virtual void notifyObservers(java.lang.Object arg0)
    {
      notifyObservers_mid5.CallVoid(this, arg0);
    }
    public virtual void notifyObservers()
    {
      notifyObservers_mid6.CallVoid(this);
    }
  }
}
