/*
 * Gives C# code access to a Java javax.lang.model.type.WildcardType reference. The static
 * constructor resolves the Java interface and seven method IDs by name and JNI descriptor, and
 * each instance method calls one of them on the wrapped reference. The two bound accessors wrap
 * their results as TypeMirrorJNIImpl. The accept method forwards a visitor and an extra argument
 * and wraps the visitor's result as java.lang.Object. The getKind method wraps the returned enum
 * reference in a new TypeKind.
 */
using System;
using javax.lang.model.@type;

namespace javax.lang.model.@type {

    public sealed class WildcardTypeJNIImpl : java.lang.Object, javax.lang.model.@type.WildcardType {
      private static readonly Caffeine.Jni.JClass     clazz;
      private static readonly Caffeine.Jni.JMethod    getExtendsBound_mid0;
      private static readonly Caffeine.Jni.JMethod    getSuperBound_mid1;
      private static readonly Caffeine.Jni.JMethod    equals_mid2;
      private static readonly Caffeine.Jni.JMethod    toString_mid3;
      private static readonly Caffeine.Jni.JMethod    hashCode_mid4;
      private static readonly Caffeine.Jni.JMethod    accept_mid5;
      private static readonly Caffeine.Jni.JMethod    getKind_mid6;

      static WildcardTypeJNIImpl()
      {
        // A throw from this lookup or from any GetMethod call fails the type initializer. After
        // that, each use of the class raises TypeInitializationException.
        clazz                               = Caffeine.Jni.JClass.ForName("javax/lang/model/type/WildcardType");
        getExtendsBound_mid0                = clazz.GetMethod("getExtendsBound", "()Ljavax/lang/model/type/TypeMirror;");
        getSuperBound_mid1                  = clazz.GetMethod("getSuperBound", "()Ljavax/lang/model/type/TypeMirror;");
        equals_mid2                         = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
        toString_mid3                       = clazz.GetMethod("toString", "()Ljava/lang/String;");
        hashCode_mid4                       = clazz.GetMethod("hashCode", "()I");
        accept_mid5                         = clazz.GetMethod("accept", "(Ljavax/lang/model/type/TypeVisitor;Ljava/lang/Object;)Ljava/lang/Object;");
        getKind_mid6                        = clazz.GetMethod("getKind", "()Ljavax/lang/model/type/TypeKind;");
      }

      /// <summary>
      /// Wraps an existing reference without creating a Java object. The reference is expected to
      /// implement WildcardType, since every method ID is taken from that interface.
      /// </summary>
      public WildcardTypeJNIImpl(Caffeine.Jni.JObject other) : base(other) {
      }

      public static new Caffeine.Jni.JClass JClass {
        get {
          return clazz;
        }
      }

      /// <summary>
      /// Whatever reference Java returns is wrapped in a new TypeMirrorJNIImpl; nothing here
      /// inspects it before wrapping.
      /// </summary>
      public javax.lang.model.type.TypeMirror getExtendsBound() {
              var __r   = new javax.lang.model.type.TypeMirrorJNIImpl(WildcardTypeJNIImpl.getExtendsBound_mid0.CallObject(this));
              return __r;
      }

      public javax.lang.model.type.TypeMirror getSuperBound() {
              var __r   = new javax.lang.model.type.TypeMirrorJNIImpl(WildcardTypeJNIImpl.getSuperBound_mid1.CallObject(this));
              return __r;
      }

      /// <summary>
      /// The compared object goes alone into slot 0, as the "(Ljava/lang/Object;)Z" descriptor
      /// requires.
      /// </summary>
      public bool equals(java.lang.Object arg0) {
              var __m   = WildcardTypeJNIImpl.equals_mid2;
              var __c   = this;
              var __a   = new object[1];
              __a[0]    = arg0;
              var __r   = __m.CallBoolean(__c, __a);
              return __r;
      }

      public java.lang.String toString() {
              var __r   = new java.lang.String(WildcardTypeJNIImpl.toString_mid3.CallObject(this));
              return __r;
      }

      public int hashCode() {
              var __r   = WildcardTypeJNIImpl.hashCode_mid4.CallInt(this);
              return __r;
      }

      /// <summary>
      /// Slot 0 holds the visitor and slot 1 the extra argument, which is the order the descriptor
      /// declares. The result is wrapped as a plain java.lang.Object whatever the visitor returned.
      /// </summary>
      public java.lang.Object accept(javax.lang.model.type.TypeVisitor arg0, java.lang.Object arg1) {
              var __m   = WildcardTypeJNIImpl.accept_mid5;
              var __c   = this;
              var __a   = new object[2];
              __a[0]    = arg0;
              __a[1]    = arg1;
              var __r   = new java.lang.Object(__m.CallObject(__c, __a));
              return __r;
      }

      /// <summary>
      /// Builds a fresh TypeKind wrapper around the returned enum reference on every call.
      /// </summary>
      public javax.lang.model.type.TypeKind getKind() {
              var __r   = new javax.lang.model.type.TypeKind(WildcardTypeJNIImpl.getKind_mid6.CallObject(this));
              return __r;
      }

    }
}
