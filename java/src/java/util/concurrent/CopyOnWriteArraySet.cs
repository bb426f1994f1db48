/*
 * Exposes the Java CopyOnWriteArraySet to C# as a proxy. The static constructor resolves the Java
 * class once, along with one constructor or method ID per Java signature. Each instance method
 * forwards to the matching ID with its arguments packed into an object array, and returns the Java
 * result as a C# bool, int or wrapper object. The IDs are read-only state shared by every
 * instance, so the type is usable only after the static constructor has run; any exception thrown
 * there reaches callers as a TypeInitializationException on first use.
 */
using Caffeine.Jni;
namespace java.util.concurrent
{
  public class CopyOnWriteArraySet : java.util.AbstractSet, java.io.Serializable
  {
    /// <summary>
    /// Handle to the Java class, also returned by the static JClass property so callers can refer
    /// to the type without an instance.
    /// </summary>
    private static readonly JClass clazz;
    private static readonly JConstructor ctor0;
    private static readonly JConstructor ctor1;
    private static readonly JMethod add_mid0;
    private static readonly JMethod remove_mid1;
    private static readonly JMethod equals_mid2;
    private static readonly JMethod clear_mid3;
    private static readonly JMethod contains_mid4;
    private static readonly JMethod isEmpty_mid5;
    private static readonly JMethod size_mid6;
    /// <summary>
    /// Two toArray IDs are kept because JNI identifies a method by name plus descriptor, so each
    /// overload needs its own ID; the numeric suffix only tells them apart.
    /// </summary>
    private static readonly JMethod toArray_mid7;
    private static readonly JMethod toArray_mid8;
    private static readonly JMethod addAll_mid9;
    private static readonly JMethod iterator_mid10;
    private static readonly JMethod containsAll_mid11;
    private static readonly JMethod removeAll_mid12;
    private static readonly JMethod retainAll_mid13;
    static CopyOnWriteArraySet()
    {
      clazz = JClass.ForName("java/util/concurrent/CopyOnWriteArraySet");
      ctor0 = clazz.GetConstructor("()V");
      // The descriptor "(Ljava/util/Collection;)V" takes one Collection and returns void, matching
      // the C# constructor that fills the set from a collection.
      ctor1 = clazz.GetConstructor("(Ljava/util/Collection;)V");
      add_mid0 = clazz.GetMethod("add", "(Ljava/lang/Object;)Z");
      remove_mid1 = clazz.GetMethod("remove", "(Ljava/lang/Object;)Z");
      equals_mid2 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
      clear_mid3 = clazz.GetMethod("clear", "()V");
      contains_mid4 = clazz.GetMethod("contains", "(Ljava/lang/Object;)Z");
      isEmpty_mid5 = clazz.GetMethod("isEmpty", "()Z");
      size_mid6 = clazz.GetMethod("size", "()I");
      toArray_mid7 = clazz.GetMethod("toArray", "()[Ljava/lang/Object;");
      toArray_mid8 = clazz.GetMethod("toArray", "([Ljava/lang/Object;)[Ljava/lang/Object;");
      addAll_mid9 = clazz.GetMethod("addAll", "(Ljava/util/Collection;)Z");
      iterator_mid10 = clazz.GetMethod("iterator", "()Ljava/util/Iterator;");
      containsAll_mid11 = clazz.GetMethod("containsAll", "(Ljava/util/Collection;)Z");
      removeAll_mid12 = clazz.GetMethod("removeAll", "(Ljava/util/Collection;)Z");
      retainAll_mid13 = clazz.GetMethod("retainAll", "(Ljava/util/Collection;)Z");
    }
    /// <summary>
    /// Creates a new, empty Java set; the empty argument array matches the "()V" descriptor of
    /// ctor0.
    /// </summary>
    public CopyOnWriteArraySet() : base(ctor0, new object[]
    {
    })
    {
    }
    public CopyOnWriteArraySet(java.util.Collection arg0) : base(ctor1, new object[]
    {
      arg0
    })
    {
    }
    /// <summary>
    /// Lets a subclass choose any resolved Java constructor and pass its own arguments straight to
    /// the base.
    /// </summary>
    protected CopyOnWriteArraySet(JConstructor ctr, params object[] args) : base(ctr, args)
    {
    }
    /// <summary>
    /// Wraps an existing Java object instead of creating a new one, e.g. a reference returned by
    /// another Java call.
    /// </summary>
    public CopyOnWriteArraySet(JObject other) : base(other)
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
    /// Returns the Java boolean unchanged: false when an equal element was already present, since a
    /// set keeps no duplicates.
    /// </summary>
    public override bool add(java.lang.Object arg0)
    {
      var _result = add_mid0.CallBoolean(this, new object[] { arg0 });
      return _result;
    }
    public override bool remove(java.lang.Object arg0)
    {
      var _result = remove_mid1.CallBoolean(this, new object[] { arg0 });
      return _result;
    }
    public override bool equals(java.lang.Object arg0)
    {
      var _result = equals_mid2.CallBoolean(this, new object[] { arg0 });
      return _result;
    }
    public override void clear()
    {
      clear_mid3.CallVoid(this);
    }
    public override bool contains(java.lang.Object arg0)
    {
      var _result = contains_mid4.CallBoolean(this, new object[] { arg0 });
      return _result;
    }
    public override bool isEmpty()
    {
      var _result = isEmpty_mid5.CallBoolean(this);
      return _result;
    }
    public override int size()
    {
      var _result = size_mid6.CallInt(this);
      return _result;
    }
    public override java.lang.Object[] toArray()
    {
      var _temp_array = new JObjectArray(toArray_mid7.CallObject(this));
      // Elements is cast through object so the compiler accepts the conversion; the cast is then
      // checked at run time.
      return (java.lang.Object[])(object)((JArray)_temp_array).Elements;
    }
    public override java.lang.Object[] toArray(java.lang.Object[] arg0)
    {
      // The array argument is wrapped in an object[] like the other calls, so it reaches Java as
      // one argument instead of being expanded as the params list.
      var _temp_array = new JObjectArray(toArray_mid8.CallObject(this, new object[] { arg0 }));
      return (java.lang.Object[])(object)((JArray)_temp_array).Elements;
    }
    public override bool addAll(java.util.Collection arg0)
    {
      var _result = addAll_mid9.CallBoolean(this, new object[] { arg0 });
      return _result;
    }
    public override java.util.Iterator iterator()
    {
      // The returned Java iterator is wrapped in IteratorJNIImpl, so iteration also runs through
      // JNI calls.
      var _result = new IteratorJNIImpl(iterator_mid10.CallObject(this));
      return _result;
    }
    public override bool containsAll(java.util.Collection arg0)
    {
      var _result = containsAll_mid11.CallBoolean(this, new object[] { arg0 });
      return _result;
    }
    public override bool removeAll(java.util.Collection arg0)
    {
      var _result = removeAll_mid12.CallBoolean(this, new object[] { arg0 });
      return _result;
    }
    public override bool retainAll(java.util.Collection arg0)
    {
      var _result = retainAll_mid13.CallBoolean(this, new object[] { arg0 });
      return _result;
    }
  }
}
