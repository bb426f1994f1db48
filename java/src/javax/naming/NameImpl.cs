/*
 * Exposes the Java class javax.naming.NameImpl, a list of string components addressed by index, to
 * managed code. Every member forwards to the Java object through a JMethod handle resolved once in
 * the static constructor. Int and bool results are returned directly, while object results are
 * wrapped in new String, Object or EnumerationJNIImpl instances on every call. The methods are
 * virtual, so subclasses created through the protected constructor can override them.
 */
namespace javax.naming {

  using global::System;
  using global::Caffeine.Jni;
    /// <summary>Provides an implementation of Name that can be extended.
    /// </summary>

    internal class NameImpl : java.lang.Object {
      /// <summary>
      /// Methods are looked up by name and JNI descriptor because add and addAll are overloaded.
      /// For example, add_mid0 uses "(ILjava/lang/String;)V" (an int index and a String, returning
      /// void) and add_mid1 uses "(Ljava/lang/String;)V", so swapping the descriptors would bind
      /// the wrong overload.
      /// </summary>
      static NameImpl() {
        clazz = JClass.ForName("javax/naming/NameImpl");
        add_mid0 = clazz.GetMethod("add", "(ILjava/lang/String;)V");
        add_mid1 = clazz.GetMethod("add", "(Ljava/lang/String;)V");
        remove_mid2 = clazz.GetMethod("remove", "(I)Ljava/lang/Object;");
        get_mid3 = clazz.GetMethod("get", "(I)Ljava/lang/String;");
        // The parameter type in this descriptor is NameImpl, not Object, so the wrapper method
        // below accepts only NameImpl arguments.
        compareTo_mid4 = clazz.GetMethod("compareTo", "(Ljavax/naming/NameImpl;)I");
        // Both endsWith and startsWith take an int followed by an Enumeration, and arguments must
        // be passed in that order.
        endsWith_mid5 = clazz.GetMethod("endsWith", "(ILjava/util/Enumeration;)Z");
        isEmpty_mid6 = clazz.GetMethod("isEmpty", "()Z");
        size_mid7 = clazz.GetMethod("size", "()I");
        startsWith_mid8 = clazz.GetMethod("startsWith", "(ILjava/util/Enumeration;)Z");
        addAll_mid9 = clazz.GetMethod("addAll", "(Ljava/util/Enumeration;)Z");
        addAll_mid10 = clazz.GetMethod("addAll", "(ILjava/util/Enumeration;)Z");
        getPrefix_mid11 = clazz.GetMethod("getPrefix", "(I)Ljava/util/Enumeration;");
        getAll_mid12 = clazz.GetMethod("getAll", "()Ljava/util/Enumeration;");
        getSuffix_mid13 = clazz.GetMethod("getSuffix", "(I)Ljava/util/Enumeration;");
        equals_mid14 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
        toString_mid15 = clazz.GetMethod("toString", "()Ljava/lang/String;");
        hashCode_mid16 = clazz.GetMethod("hashCode", "()I");
      }

      private static readonly JClass clazz;
      private static readonly JMethod add_mid0;
      private static readonly JMethod add_mid1;
      private static readonly JMethod remove_mid2;
      private static readonly JMethod get_mid3;
      private static readonly JMethod compareTo_mid4;
      private static readonly JMethod endsWith_mid5;
      private static readonly JMethod isEmpty_mid6;
      private static readonly JMethod size_mid7;
      private static readonly JMethod startsWith_mid8;
      private static readonly JMethod addAll_mid9;
      private static readonly JMethod addAll_mid10;
      private static readonly JMethod getPrefix_mid11;
      private static readonly JMethod getAll_mid12;
      private static readonly JMethod getSuffix_mid13;
      private static readonly JMethod equals_mid14;
      private static readonly JMethod toString_mid15;
      private static readonly JMethod hashCode_mid16;
      public static JClass JClass {
          get {
          return clazz;
        }
      }


      /// <summary>Protected constructor for use by subclasses only.
       /// Call is forwarded to the JNI implementation peer
       /// </summary>
      protected NameImpl(JConstructor ctr, params object[] args) : base(ctr, args) {}

      /// <summary>
      /// Takes an existing Java reference; no Java constructor is called through this path.
      /// </summary>
      public NameImpl(JObject other) : base(other) {}
      
      /// <summary>
      /// The index and the component are passed in the order the "(ILjava/lang/String;)V"
      /// descriptor expects.
      /// </summary>
      public virtual void add(int arg0, java.lang.String arg1) {
          add_mid0.CallVoid(this, arg0, arg1);
      }
      
      public virtual void add(java.lang.String arg0) {
          add_mid1.CallVoid(this, arg0);
      }
      
      /// <summary>
      /// The descriptor returns Object, so the removed item comes back as a plain java.lang.Object
      /// wrapper rather than a String.
      /// </summary>
      public virtual java.lang.Object remove(int arg0) {
          return new java.lang.Object(remove_mid2.CallObject(this, arg0));
      }
      
      public virtual java.lang.String get(int arg0) {
          return new java.lang.String(get_mid3.CallObject(this, arg0));
      }
      
      public virtual int compareTo(javax.naming.NameImpl arg0) {
          return compareTo_mid4.CallInt(this, arg0);
      }
      
      /// <summary>
      /// The meaning of the int argument is decided entirely by the Java implementation; this
      /// wrapper only forwards it.
      /// </summary>
      public virtual bool endsWith(int arg0, java.util.Enumeration arg1) {
          return endsWith_mid5.CallBoolean(this, arg0, arg1);
      }
      
      public virtual bool isEmpty() {
          return isEmpty_mid6.CallBoolean(this);
      }
      
      public virtual int size() {
          return size_mid7.CallInt(this);
      }
      
      public virtual bool startsWith(int arg0, java.util.Enumeration arg1) {
          return startsWith_mid8.CallBoolean(this, arg0, arg1);
      }
      
      public virtual bool addAll(java.util.Enumeration arg0) {
          return addAll_mid9.CallBoolean(this, arg0);
      }
      
      public virtual bool addAll(int arg0, java.util.Enumeration arg1) {
          return addAll_mid10.CallBoolean(this, arg0, arg1);
      }
      
      /// <summary>
      /// Returns a fresh EnumerationJNIImpl over the Java enumeration on each call, and getAll and
      /// getSuffix do the same.
      /// </summary>
      public virtual java.util.Enumeration getPrefix(int arg0) {
          return new java.util.EnumerationJNIImpl(getPrefix_mid11.CallObject(this, arg0));
      }
      
      public virtual java.util.Enumeration getAll() {
          return new java.util.EnumerationJNIImpl(getAll_mid12.CallObject(this));
      }
      
      public virtual java.util.Enumeration getSuffix(int arg0) {
          return new java.util.EnumerationJNIImpl(getSuffix_mid13.CallObject(this, arg0));
      }
      
      /// <summary>
      /// Equality is decided by the Java object's equals, not by managed reference identity;
      /// hashCode below also comes from Java, which keeps the two consistent.
      /// </summary>
      public override bool equals(java.lang.Object arg0) {
          return equals_mid14.CallBoolean(this, arg0);
      }
      
      public override java.lang.String toString() {
          return new java.lang.String(toString_mid15.CallObject(this));
      }
      
      public override int hashCode() {
          return hashCode_mid16.CallInt(this);
      }
    }
}
