/*
 * Exposes a Java javax.lang.model.type.DeclaredType reference to C# as an implementation of the C#
 * DeclaredType interface. The static constructor fetches method IDs from the Java interface once,
 * by name and JNI descriptor. These cover the declared-type queries, the object methods and the
 * visitor entry point. Each instance method calls its ID on the wrapped reference. It then wraps
 * any returned reference in the matching C# class: ElementJNIImpl, TypeMirrorJNIImpl, ListJNIImpl,
 * TypeKind or java.lang.Object. Calls that carry arguments pack them into an object array in the
 * order the descriptor lists them.
 */
using System;
using javax.lang.model.@type;

namespace javax.lang.model.@type {

    public sealed class DeclaredTypeJNIImpl : java.lang.Object, javax.lang.model.@type.DeclaredType {
      private static readonly Caffeine.Jni.JClass     clazz;
      private static readonly Caffeine.Jni.JMethod    asElement_mid0;
      private static readonly Caffeine.Jni.JMethod    getEnclosingType_mid1;
      private static readonly Caffeine.Jni.JMethod    getTypeArguments_mid2;
      private static readonly Caffeine.Jni.JMethod    equals_mid3;
      private static readonly Caffeine.Jni.JMethod    toString_mid4;
      private static readonly Caffeine.Jni.JMethod    hashCode_mid5;
      private static readonly Caffeine.Jni.JMethod    accept_mid6;
      private static readonly Caffeine.Jni.JMethod    getKind_mid7;

      static DeclaredTypeJNIImpl()
      {
        // Runs once, when the type is first used. A throw here or in any GetMethod call makes
        // every later access raise TypeInitializationException.
        clazz                               = Caffeine.Jni.JClass.ForName("javax/lang/model/type/DeclaredType");
        asElement_mid0                      = clazz.GetMethod("asElement", "()Ljavax/lang/model/element/Element;");
        getEnclosingType_mid1               = clazz.GetMethod("getEnclosingType", "()Ljavax/lang/model/type/TypeMirror;");
        getTypeArguments_mid2               = clazz.GetMethod("getTypeArguments", "()Ljava/util/List;");
        equals_mid3                         = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
        toString_mid4                       = clazz.GetMethod("toString", "()Ljava/lang/String;");
        hashCode_mid5                       = clazz.GetMethod("hashCode", "()I");
        accept_mid6                         = clazz.GetMethod("accept", "(Ljavax/lang/model/type/TypeVisitor;Ljava/lang/Object;)Ljava/lang/Object;");
        getKind_mid7                        = clazz.GetMethod("getKind", "()Ljavax/lang/model/type/TypeKind;");
      }

      /// <summary>
      /// Only wraps an existing reference. That reference is expected to be a DeclaredType
      /// instance, since all method IDs are looked up on that interface.
      /// </summary>
      public DeclaredTypeJNIImpl(Caffeine.Jni.JObject other) : base(other) {
      }

      public static new Caffeine.Jni.JClass JClass {
        get {
          return clazz;
        }
      }

      public javax.lang.model.element.Element asElement() {
              var __r   = new javax.lang.model.element.ElementJNIImpl(DeclaredTypeJNIImpl.asElement_mid0.CallObject(this));
              return __r;
      }

      public javax.lang.model.type.TypeMirror getEnclosingType() {
              var __r   = new javax.lang.model.type.TypeMirrorJNIImpl(DeclaredTypeJNIImpl.getEnclosingType_mid1.CallObject(this));
              return __r;
      }

      /// <summary>
      /// The descriptor "()Ljava/util/List;" yields a raw List, so the C# side receives the
      /// non-generic java.util.List interface through ListJNIImpl.
      /// </summary>
      public java.util.List getTypeArguments() {
              var __r   = new java.util.ListJNIImpl(DeclaredTypeJNIImpl.getTypeArguments_mid2.CallObject(this));
              return __r;
      }

      public bool equals(java.lang.Object arg0) {
              var __m   = DeclaredTypeJNIImpl.equals_mid3;
              var __c   = this;
              var __a   = new object[1];
              __a[0]    = arg0;
              var __r   = __m.CallBoolean(__c, __a);
              return __r;
      }

      public java.lang.String toString() {
              var __r   = new java.lang.String(DeclaredTypeJNIImpl.toString_mid4.CallObject(this));
              return __r;
      }

      public int hashCode() {
              var __r   = DeclaredTypeJNIImpl.hashCode_mid5.CallInt(this);
              return __r;
      }

      /// <summary>
      /// The visitor and the extra argument fill slots 0 and 1, matching the (TypeVisitor, Object)
      /// order of the descriptor; swapping them would pass arguments of the wrong Java types. The
      /// visitor's result is wrapped as a plain java.lang.Object, whatever its Java class.
      /// </summary>
      public java.lang.Object accept(javax.lang.model.type.TypeVisitor arg0, java.lang.Object arg1) {
              var __m   = DeclaredTypeJNIImpl.accept_mid6;
              var __c   = this;
              var __a   = new object[2];
              __a[0]    = arg0;
              __a[1]    = arg1;
              var __r   = new java.lang.Object(__m.CallObject(__c, __a));
              return __r;
      }

      public javax.lang.model.type.TypeKind getKind() {
              // A new TypeKind is constructed around the returned enum reference, so two calls
              // yield distinct C# objects even when Java returns the same constant.
              var __r   = new javax.lang.model.type.TypeKind(DeclaredTypeJNIImpl.getKind_mid7.CallObject(this));
              return __r;
      }

    }
}
