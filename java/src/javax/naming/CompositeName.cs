/*
 * Wraps the Java javax.naming.CompositeName class, so C# code can build and edit composite names
 * that live in the JVM. The static constructor resolves the Java class, its no-argument and string
 * constructors, and one method ID per wrapped method, telling overloads such as add and addAll
 * apart by JNI descriptor. The public constructors create a Java object through one of those
 * constructor IDs, while the JObject constructor wraps a reference that already exists. Instance
 * methods box their arguments into an object array in descriptor order, call the Java method on
 * this object and wrap any returned reference. Name results come back as NameJNIImpl and untyped
 * ones as java.lang.Object. Unlike the interface wrappers, the class is unsealed and its methods
 * are virtual, so subclasses can override them and create objects through the protected
 * constructor.
 */
using System;

namespace javax.naming {

    public class CompositeName : java.lang.Object, javax.naming.Name {
      /// <summary>
      /// Class reference for javax/naming/CompositeName. It is also returned by the JClass
      /// property, which hides the base class's property of the same name.
      /// </summary>
      private static readonly Caffeine.Jni.JClass     clazz;
      private static readonly Caffeine.Jni.JConstructor ctor0;
      private static readonly Caffeine.Jni.JConstructor ctor1;
      /// <summary>
      /// The IDs add_mid0 and add_mid1 name the same Java method. Only their descriptors, (String)
      /// versus (int, String), tell the two overloads apart.
      /// </summary>
      private static readonly Caffeine.Jni.JMethod    add_mid0;
      private static readonly Caffeine.Jni.JMethod    add_mid1;
      private static readonly Caffeine.Jni.JMethod    remove_mid2;
      private static readonly Caffeine.Jni.JMethod    get_mid3;
      private static readonly Caffeine.Jni.JMethod    clone_mid4;
      private static readonly Caffeine.Jni.JMethod    compareTo_mid5;
      private static readonly Caffeine.Jni.JMethod    endsWith_mid6;
      private static readonly Caffeine.Jni.JMethod    isEmpty_mid7;
      private static readonly Caffeine.Jni.JMethod    size_mid8;
      private static readonly Caffeine.Jni.JMethod    startsWith_mid9;
      /// <summary>
      /// The ID addAll_mid10 takes a position and a Name, while addAll_mid11 takes only a Name. The
      /// descriptors used at lookup keep them apart.
      /// </summary>
      private static readonly Caffeine.Jni.JMethod    addAll_mid10;
      private static readonly Caffeine.Jni.JMethod    addAll_mid11;
      private static readonly Caffeine.Jni.JMethod    getPrefix_mid12;
      private static readonly Caffeine.Jni.JMethod    getAll_mid13;
      private static readonly Caffeine.Jni.JMethod    getSuffix_mid14;
      private static readonly Caffeine.Jni.JMethod    equals_mid15;
      private static readonly Caffeine.Jni.JMethod    toString_mid16;
      private static readonly Caffeine.Jni.JMethod    hashCode_mid17;

      static CompositeName()
      {
        // A throw here or in any constructor or method lookup below fails the type initializer, so
        // every later use of CompositeName raises TypeInitializationException.
        clazz                               = Caffeine.Jni.JClass.ForName("javax/naming/CompositeName");
        ctor0                               = clazz.GetConstructor("()V");
        ctor1                               = clazz.GetConstructor("(Ljava/lang/String;)V");
        add_mid0                            = clazz.GetMethod("add", "(Ljava/lang/String;)Ljavax/naming/Name;");
        add_mid1                            = clazz.GetMethod("add", "(ILjava/lang/String;)Ljavax/naming/Name;");
        remove_mid2                         = clazz.GetMethod("remove", "(I)Ljava/lang/Object;");
        get_mid3                            = clazz.GetMethod("get", "(I)Ljava/lang/String;");
        clone_mid4                          = clazz.GetMethod("clone", "()Ljava/lang/Object;");
        compareTo_mid5                      = clazz.GetMethod("compareTo", "(Ljava/lang/Object;)I");
        endsWith_mid6                       = clazz.GetMethod("endsWith", "(Ljavax/naming/Name;)Z");
        isEmpty_mid7                        = clazz.GetMethod("isEmpty", "()Z");
        size_mid8                           = clazz.GetMethod("size", "()I");
        startsWith_mid9                     = clazz.GetMethod("startsWith", "(Ljavax/naming/Name;)Z");
        addAll_mid10                        = clazz.GetMethod("addAll", "(ILjavax/naming/Name;)Ljavax/naming/Name;");
        addAll_mid11                        = clazz.GetMethod("addAll", "(Ljavax/naming/Name;)Ljavax/naming/Name;");
        getPrefix_mid12                     = clazz.GetMethod("getPrefix", "(I)Ljavax/naming/Name;");
        getAll_mid13                        = clazz.GetMethod("getAll", "()Ljava/util/Enumeration;");
        getSuffix_mid14                     = clazz.GetMethod("getSuffix", "(I)Ljavax/naming/Name;");
        equals_mid15                        = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
        toString_mid16                      = clazz.GetMethod("toString", "()Ljava/lang/String;");
        hashCode_mid17                      = clazz.GetMethod("hashCode", "()I");
      }

      /// <summary>
      /// Creates a new Java CompositeName through the "()V" constructor, passing an empty argument
      /// array.
      /// </summary>
      public CompositeName() : base(CompositeName.ctor0,
      new object[0]) {
      }

      /// <summary>
      /// Creates the Java object through the "(Ljava/lang/String;)V" constructor, with arg0 passed
      /// as its single argument.
      /// </summary>
      public CompositeName(java.lang.String arg0) : base(CompositeName.ctor1,
      arg0) {
      }

      /// <summary>
      /// Lets a subclass create its Java object through its own constructor ID and arguments
      /// instead of ctor0 or ctor1.
      /// </summary>
      protected CompositeName(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {
      }

      /// <summary>
      /// Wraps an existing Java reference without constructing a new Java object.
      /// </summary>
      public CompositeName(Caffeine.Jni.JObject other) : base(other) {
      }

      public static new Caffeine.Jni.JClass JClass {
        get {
          return clazz;
        }
      }

      public virtual javax.naming.Name add(java.lang.String arg0) {
              var __m   = CompositeName.add_mid0;
              var __c   = this;
              var __a   = new object[1];
              __a[0]    = arg0;
              var __r   = new javax.naming.NameJNIImpl(__m.CallObject(__c, __a));
              return __r;
      }

      /// <summary>
      /// Slot 0 holds the boxed position and slot 1 the component, matching the
      /// "(ILjava/lang/String;)" order. The result is typed as Name through NameJNIImpl, not as
      /// CompositeName.
      /// </summary>
      public virtual javax.naming.Name add(int arg0, java.lang.String arg1) {
              var __m   = CompositeName.add_mid1;
              var __c   = this;
              var __a   = new object[2];
              __a[0]    = arg0;
              __a[1]    = arg1;
              var __r   = new javax.naming.NameJNIImpl(__m.CallObject(__c, __a));
              return __r;
      }

      /// <summary>
      /// The descriptor returns java/lang/Object, so the removed component is wrapped as
      /// java.lang.Object rather than java.lang.String.
      /// </summary>
      public virtual java.lang.Object remove(int arg0) {
              var __m   = CompositeName.remove_mid2;
              var __c   = this;
              var __a   = new object[1];
              __a[0]    = arg0;
              var __r   = new java.lang.Object(__m.CallObject(__c, __a));
              return __r;
      }

      public virtual java.lang.String get(int arg0) {
              var __m   = CompositeName.get_mid3;
              var __c   = this;
              var __a   = new object[1];
              __a[0]    = arg0;
              var __r   = new java.lang.String(__m.CallObject(__c, __a));
              return __r;
      }

      /// <summary>
      /// The Java copy is wrapped as a plain java.lang.Object, so C# code does not see it typed as
      /// CompositeName.
      /// </summary>
      public virtual java.lang.Object clone() {
              var __r   = new java.lang.Object(CompositeName.clone_mid4.CallObject(this));
              return __r;
      }

      /// <summary>
      /// The argument is passed as a Java Object to match "(Ljava/lang/Object;)I", and the int
      /// result is returned unchanged.
      /// </summary>
      public virtual int compareTo(java.lang.Object arg0) {
              var __m   = CompositeName.compareTo_mid5;
              var __c   = this;
              var __a   = new object[1];
              __a[0]    = arg0;
              var __r   = __m.CallInt(__c, __a);
              return __r;
      }

      public virtual bool endsWith(javax.naming.Name arg0) {
              var __m   = CompositeName.endsWith_mid6;
              var __c   = this;
              var __a   = new object[1];
              __a[0]    = arg0;
              var __r   = __m.CallBoolean(__c, __a);
              return __r;
      }

      public virtual bool isEmpty() {
              var __r   = CompositeName.isEmpty_mid7.CallBoolean(this);
              return __r;
      }

      public virtual int size() {
              var __r   = CompositeName.size_mid8.CallInt(this);
              return __r;
      }

      public virtual bool startsWith(javax.naming.Name arg0) {
              var __m   = CompositeName.startsWith_mid9;
              var __c   = this;
              var __a   = new object[1];
              __a[0]    = arg0;
              var __r   = __m.CallBoolean(__c, __a);
              return __r;
      }

      /// <summary>
      /// For addAll(2, n), slot 0 gets the boxed 2 and slot 1 gets the Name, as
      /// "(ILjavax/naming/Name;)" requires.
      /// </summary>
      public virtual javax.naming.Name addAll(int arg0, javax.naming.Name arg1) {
              var __m   = CompositeName.addAll_mid10;
              var __c   = this;
              var __a   = new object[2];
              __a[0]    = arg0;
              __a[1]    = arg1;
              var __r   = new javax.naming.NameJNIImpl(__m.CallObject(__c, __a));
              return __r;
      }

      public virtual javax.naming.Name addAll(javax.naming.Name arg0) {
              var __m   = CompositeName.addAll_mid11;
              var __c   = this;
              var __a   = new object[1];
              __a[0]    = arg0;
              var __r   = new javax.naming.NameJNIImpl(__m.CallObject(__c, __a));
              return __r;
      }

      /// <summary>
      /// The boxed count goes into slot 0, and the Java prefix comes back wrapped in NameJNIImpl.
      /// </summary>
      public virtual javax.naming.Name getPrefix(int arg0) {
              var __m   = CompositeName.getPrefix_mid12;
              var __c   = this;
              var __a   = new object[1];
              __a[0]    = arg0;
              var __r   = new javax.naming.NameJNIImpl(__m.CallObject(__c, __a));
              return __r;
      }

      /// <summary>
      /// The Java Enumeration over the components is wrapped in EnumerationJNIImpl.
      /// </summary>
      public virtual java.util.Enumeration getAll() {
              var __t = new java.util.EnumerationJNIImpl(CompositeName.getAll_mid13.CallObject(this));
              return __t;
      }

      public virtual javax.naming.Name getSuffix(int arg0) {
              var __m   = CompositeName.getSuffix_mid14;
              var __c   = this;
              var __a   = new object[1];
              __a[0]    = arg0;
              var __r   = new javax.naming.NameJNIImpl(__m.CallObject(__c, __a));
              return __r;
      }

      /// <summary>
      /// Overrides the base equals, so the comparison runs in Java through CompositeName's equals
      /// rather than in C#.
      /// </summary>
      public override bool equals(java.lang.Object arg0) {
              var __m   = CompositeName.equals_mid15;
              var __c   = this;
              var __a   = new object[1];
              __a[0]    = arg0;
              var __r   = __m.CallBoolean(__c, __a);
              return __r;
      }

      public override java.lang.String toString() {
              var __r   = new java.lang.String(CompositeName.toString_mid16.CallObject(this));
              return __r;
      }

      /// <summary>
      /// The hash code comes from the Java object rather than from the C# wrapper.
      /// </summary>
      public override int hashCode() {
              var __r   = CompositeName.hashCode_mid17.CallInt(this);
              return __r;
      }

    }
}
