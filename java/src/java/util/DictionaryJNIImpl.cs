/*
 * Concrete proxy for Java Dictionary references handed to C#, whatever their Java subclass. Method
 * IDs are resolved on the abstract java/util/Dictionary class, and each override forwards to the
 * wrapped object. Object results come back as plain java.lang.Object wrappers, and enumerations
 * come back as EnumerationJNIImpl proxies.
 */
using Caffeine.Jni;

namespace java.util
{
  public sealed class DictionaryJNIImpl : Dictionary
  {
    private static readonly JClass clazz;
    private static readonly JMethod remove_mid0;
    private static readonly JMethod get_mid1;
    private static readonly JMethod put_mid2;
    private static readonly JMethod isEmpty_mid3;
    private static readonly JMethod size_mid4;
    private static readonly JMethod elements_mid5;
    private static readonly JMethod keys_mid6;
    static DictionaryJNIImpl()
    {
      clazz = JClass.ForName("java/util/Dictionary");
      remove_mid0 = clazz.GetMethod("remove", "(Ljava/lang/Object;)Ljava/lang/Object;");
      get_mid1 = clazz.GetMethod("get", "(Ljava/lang/Object;)Ljava/lang/Object;");
      put_mid2 = clazz.GetMethod("put", "(Ljava/lang/Object;Ljava/lang/Object;)Ljava/lang/Object;");
      isEmpty_mid3 = clazz.GetMethod("isEmpty", "()Z");
      size_mid4 = clazz.GetMethod("size", "()I");
      elements_mid5 = clazz.GetMethod("elements", "()Ljava/util/Enumeration;");
      keys_mid6 = clazz.GetMethod("keys", "()Ljava/util/Enumeration;");
    }
    /// <summary>
    /// The only constructor: an instance is made only by wrapping an existing reference, never by
    /// creating a Java Dictionary.
    /// </summary>
    public DictionaryJNIImpl(JObject other) : base(other) { }
    public override java.lang.Object remove(java.lang.Object arg0)
    {
      /* DIRECT */java.lang.Object __res = new java.lang.Object(remove_mid0.CallObject(this, arg0));
      return __res;
    }
    public override java.lang.Object get(java.lang.Object arg0)
    {
      /* DIRECT */java.lang.Object __res = new java.lang.Object(get_mid1.CallObject(this, arg0));
      return __res;
    }
    public override java.lang.Object put(java.lang.Object arg0, java.lang.Object arg1)
    {
      /* DIRECT */java.lang.Object __res = new java.lang.Object(put_mid2.CallObject(this, arg0, arg1));
      return __res;
    }
    public override bool isEmpty()
    {
      /* DIRECT */bool __res = isEmpty_mid3.CallBoolean(this);
      return __res;
    }
    public override int size()
    {
      /* DIRECT */int __res = size_mid4.CallInt(this);
      return __res;
    }
    public override Enumeration elements()
    {
      /* DIRECT */Enumeration __res = new EnumerationJNIImpl(elements_mid5.CallObject(this));
      return __res;
    }
    public override Enumeration keys()
    {
      /* DIRECT */Enumeration __res = new EnumerationJNIImpl(keys_mid6.CallObject(this));
      return __res;
    }
  }
}
