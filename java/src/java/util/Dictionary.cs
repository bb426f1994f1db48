/*
 * Abstract C# proxy for Java java.util.Dictionary. Its static constructor resolves the class, the
 * no-argument constructor and the method IDs, while the key/value operations stay abstract.
 * DictionaryJNIImpl fills them in for references that come back from Java, and C# subclasses chain
 * through the protected constructor.
 */
using Caffeine.Jni;

namespace java.util
{
  public abstract class Dictionary : java.lang.Object
  {
    private static readonly JClass clazz;
    private static readonly JConstructor ctor0;
    private static readonly JMethod remove_mid0;
    private static readonly JMethod get_mid1;
    private static readonly JMethod put_mid2;
    private static readonly JMethod isEmpty_mid3;
    private static readonly JMethod size_mid4;
    private static readonly JMethod elements_mid5;
    private static readonly JMethod keys_mid6;
    public abstract java.lang.Object remove(java.lang.Object arg0);
    public abstract java.lang.Object get(java.lang.Object arg0);
    /// <summary>
    /// Under the Java Dictionary contract, put returns the value the key held before, or null if it
    /// held none.
    /// </summary>
    public abstract java.lang.Object put(java.lang.Object arg0, java.lang.Object arg1);
    public abstract bool isEmpty();
    public abstract int size();
    public abstract Enumeration elements();
    public abstract Enumeration keys();
    static Dictionary()
    {
      clazz = JClass.ForName("java/util/Dictionary");
      ctor0 = clazz.GetConstructor("()V");
      remove_mid0 = clazz.GetMethod("remove", "(Ljava/lang/Object;)Ljava/lang/Object;");
      get_mid1 = clazz.GetMethod("get", "(Ljava/lang/Object;)Ljava/lang/Object;");
      put_mid2 = clazz.GetMethod("put", "(Ljava/lang/Object;Ljava/lang/Object;)Ljava/lang/Object;");
      isEmpty_mid3 = clazz.GetMethod("isEmpty", "()Z");
      size_mid4 = clazz.GetMethod("size", "()I");
      elements_mid5 = clazz.GetMethod("elements", "()Ljava/util/Enumeration;");
      keys_mid6 = clazz.GetMethod("keys", "()Ljava/util/Enumeration;");
    }
    public Dictionary()
      : base(ctor0, new object[] { })
    {
    }
    protected Dictionary(JConstructor ctr, params object [] args) : base(ctr, args) { }
    /// <summary>
    /// Adopts an existing Java reference instead of constructing a new Java object;
    /// DictionaryJNIImpl relies on this to wrap dictionaries returned from Java calls.
    /// </summary>
    public Dictionary(JObject other) : base(other) { }
    public static JClass JClass { get { return clazz; } }
  }
}
