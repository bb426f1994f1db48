/*
 * Wraps a Java SubList object and overrides the AbstractList members, so each one runs its Java
 * counterpart over JNI on the wrapped reference. Reads and edits therefore act on the Java list's
 * state, not on a copy kept in C#. Results typed as Java interfaces come back wrapped in the JNI
 * implementation classes for those interfaces.
 */
namespace java.util {
 using System;
 using System.CodeDom.Compiler;
 using Caffeine.Jni;
 
 internal class SubList : AbstractList {
  private static readonly JClass clazz = JClass.ForName("java/util/SubList");
  private static readonly JMethod add_mid0 = clazz.GetMethod("add", "(ILjava/lang/Object;)V");
  private static readonly JMethod remove_mid1 = clazz.GetMethod("remove", "(I)Ljava/lang/Object;");
  private static readonly JMethod get_mid2 = clazz.GetMethod("get", "(I)Ljava/lang/Object;");
  private static readonly JMethod size_mid3 = clazz.GetMethod("size", "()I");
  private static readonly JMethod subList_mid4 = clazz.GetMethod("subList", "(II)Ljava/util/List;");
  private static readonly JMethod addAll_mid5 = clazz.GetMethod("addAll", "(ILjava/util/Collection;)Z");
  private static readonly JMethod addAll_mid6 = clazz.GetMethod("addAll", "(Ljava/util/Collection;)Z");
  private static readonly JMethod iterator_mid7 = clazz.GetMethod("iterator", "()Ljava/util/Iterator;");
  private static readonly JMethod set_mid8 = clazz.GetMethod("set", "(ILjava/lang/Object;)Ljava/lang/Object;");
  private static readonly JMethod listIterator_mid9 = clazz.GetMethod("listIterator", "(I)Ljava/util/ListIterator;");
  
  /// <summary>
  /// Publicly, only an existing Java reference can be wrapped. This protected form lets subclasses
  /// call a Java constructor.
  /// </summary>
  protected SubList(JConstructor ctr, params object[] args): base(ctr, args) {}
  public SubList(JObject other): base(other) {}
  public static JClass JClass { get { return clazz; } }
 
  public override void add(int arg0, java.lang.Object arg1) {
   add_mid0.CallVoid(this, arg0, arg1);
  }
 
  public override java.lang.Object remove(int arg0) {
   // The removed element is wrapped as a plain java.lang.Object, whatever its Java type.
   return new java.lang.Object(remove_mid1.CallObject(this, arg0));
  }
 
  public override java.lang.Object get(int arg0) {
   return new java.lang.Object(get_mid2.CallObject(this, arg0));
  }
 
  public override int size() {
   return size_mid3.CallInt(this);
  }
 
  public override List subList(int arg0, int arg1) {
   // A nested sublist is wrapped as ListJNIImpl rather than SubList, because the Java method's
   // return type is List.
   return new ListJNIImpl(subList_mid4.CallObject(this, arg0, arg1));
  }
 
  public override bool addAll(int arg0, Collection arg1) {
   // The boolean is the Java method's result, passed back unchanged.
   return addAll_mid5.CallBoolean(this, arg0, arg1);
  }
 
  public override bool addAll(Collection arg0) {
   return addAll_mid6.CallBoolean(this, arg0);
  }
 
  public override Iterator iterator() {
   return new IteratorJNIImpl(iterator_mid7.CallObject(this));
  }
 
  public override java.lang.Object set(int arg0, java.lang.Object arg1) {
   return new java.lang.Object(set_mid8.CallObject(this, arg0, arg1));
  }
 
  public override ListIterator listIterator(int arg0) {
   // The index argument is passed through unchanged. The returned iterator is wrapped, so its
   // calls also go to the Java side.
   return new ListIteratorJNIImpl(listIterator_mid9.CallObject(this, arg0));
  }
 }
}
