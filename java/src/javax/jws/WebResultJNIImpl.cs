/*
 * Wraps a Java object that implements the javax.jws.WebResult annotation, so C# code can read its
 * elements. The static constructor resolves the Java interface once, then one method ID per
 * wrapped member by name and JNI descriptor. Each instance method invokes its ID on the wrapped
 * reference and returns a primitive directly or puts a C# wrapper around a returned reference.
 * Every method reads those shared static IDs, so the type initializer must complete before any
 * call.
 */
using System;
using javax.jws;

namespace javax.jws {

    public sealed class WebResultJNIImpl : java.lang.Object, javax.jws.WebResult {
      /// <summary>
      /// Class reference for javax/jws/WebResult, shared by every instance and exposed through the
      /// JClass property.
      /// </summary>
      private static readonly Caffeine.Jni.JClass     clazz;
      private static readonly Caffeine.Jni.JMethod    name_mid0;
      private static readonly Caffeine.Jni.JMethod    header_mid1;
      private static readonly Caffeine.Jni.JMethod    targetNamespace_mid2;
      private static readonly Caffeine.Jni.JMethod    partName_mid3;
      private static readonly Caffeine.Jni.JMethod    equals_mid4;
      private static readonly Caffeine.Jni.JMethod    toString_mid5;
      private static readonly Caffeine.Jni.JMethod    hashCode_mid6;
      private static readonly Caffeine.Jni.JMethod    annotationType_mid7;

      static WebResultJNIImpl()
      {
        // If this lookup or any GetMethod call below throws, the type initializer fails, and each
        // later use of the class raises TypeInitializationException.
        clazz                               = Caffeine.Jni.JClass.ForName("javax/jws/WebResult");
        name_mid0                           = clazz.GetMethod("name", "()Ljava/lang/String;");
        // Descriptor "()Z" means no arguments and a boolean result, which is why header reads it
        // with CallBoolean rather than CallObject.
        header_mid1                         = clazz.GetMethod("header", "()Z");
        targetNamespace_mid2                = clazz.GetMethod("targetNamespace", "()Ljava/lang/String;");
        partName_mid3                       = clazz.GetMethod("partName", "()Ljava/lang/String;");
        equals_mid4                         = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
        toString_mid5                       = clazz.GetMethod("toString", "()Ljava/lang/String;");
        hashCode_mid6                       = clazz.GetMethod("hashCode", "()I");
        annotationType_mid7                 = clazz.GetMethod("annotationType", "()Ljava/lang/Class;");
      }

      /// <summary>
      /// Wraps an existing Java reference and creates no Java object. The reference is expected to
      /// implement javax.jws.WebResult, because every method ID is taken from that interface.
      /// </summary>
      public WebResultJNIImpl(Caffeine.Jni.JObject other) : base(other) {
      }

      public static new Caffeine.Jni.JClass JClass {
        get {
          return clazz;
        }
      }

      public java.lang.String name() {
              var __r   = new java.lang.String(WebResultJNIImpl.name_mid0.CallObject(this));
              return __r;
      }

      public bool header() {
              var __r   = WebResultJNIImpl.header_mid1.CallBoolean(this);
              return __r;
      }

      public java.lang.String targetNamespace() {
              var __r   = new java.lang.String(WebResultJNIImpl.targetNamespace_mid2.CallObject(this));
              return __r;
      }

      public java.lang.String partName() {
              var __r   = new java.lang.String(WebResultJNIImpl.partName_mid3.CallObject(this));
              return __r;
      }

      /// <summary>
      /// The single argument goes into a one-element array, which matches the
      /// "(Ljava/lang/Object;)Z" descriptor.
      /// </summary>
      public bool equals(java.lang.Object arg0) {
              var __m   = WebResultJNIImpl.equals_mid4;
              var __c   = this;
              var __a   = new object[1];
              __a[0]    = arg0;
              var __r   = __m.CallBoolean(__c, __a);
              return __r;
      }

      public java.lang.String toString() {
              var __r   = new java.lang.String(WebResultJNIImpl.toString_mid5.CallObject(this));
              return __r;
      }

      public int hashCode() {
              var __r   = WebResultJNIImpl.hashCode_mid6.CallInt(this);
              return __r;
      }

      public java.lang.Class annotationType() {
              // A new java.lang.Class wrapper is built around the returned reference on each call.
              var __r   = new java.lang.Class(WebResultJNIImpl.annotationType_mid7.CallObject(this));
              return __r;
      }

    }
}
