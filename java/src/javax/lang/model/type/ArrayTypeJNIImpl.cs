/*
 * Wraps a Java object implementing javax.lang.model.type.ArrayType so managed code can call its
 * methods. Each member forwards to the Java peer through a method handle resolved once in the
 * static constructor. Object results come back inside new managed wrappers.
 */
namespace javax.lang.model.type {

  using global::System;
  using global::Caffeine.Jni;
    public sealed class ArrayTypeJNIImpl : java.lang.Object, ArrayType {
      /// <summary>
      /// Resolves the interface and looks up each method by name and JNI descriptor. For example,
      /// "()I" for hashCode means no arguments and an int return, so each descriptor must match the
      /// Java signature.
      /// </summary>
      static ArrayTypeJNIImpl() {
        clazz = JClass.ForName("javax/lang/model/type/ArrayType");
        getComponentType_mid0 = clazz.GetMethod("getComponentType", "()Ljavax/lang/model/type/TypeMirror;");
        equals_mid1 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
        toString_mid2 = clazz.GetMethod("toString", "()Ljava/lang/String;");
        hashCode_mid3 = clazz.GetMethod("hashCode", "()I");
        accept_mid4 = clazz.GetMethod("accept", "(Ljavax/lang/model/type/TypeVisitor;Ljava/lang/Object;)Ljava/lang/Object;");
        getKind_mid5 = clazz.GetMethod("getKind", "()Ljavax/lang/model/type/TypeKind;");
      }

      private static readonly JClass clazz;
      private static readonly JMethod getComponentType_mid0;
      private static readonly JMethod equals_mid1;
      private static readonly JMethod toString_mid2;
      private static readonly JMethod hashCode_mid3;
      private static readonly JMethod accept_mid4;
      private static readonly JMethod getKind_mid5;
      public static JClass JClass {
          get {
          return clazz;
        }
      }


      /// <summary>
      /// This class resolves no Java constructor, so instances come only from an existing Java
      /// reference.
      /// </summary>
      public ArrayTypeJNIImpl(JObject other) : base(other) {}
      
      /// <summary>
      /// Each call builds a new TypeMirrorJNIImpl around the returned reference, so repeated calls
      /// give distinct managed objects; compare them with equals.
      /// </summary>
      public TypeMirror getComponentType() {
          return new TypeMirrorJNIImpl(getComponentType_mid0.CallObject(this));
      }
      
      public bool equals(java.lang.Object arg0) {
          return equals_mid1.CallBoolean(this, arg0);
      }
      
      public java.lang.String toString() {
          return new java.lang.String(toString_mid2.CallObject(this));
      }
      
      public int hashCode() {
          return hashCode_mid3.CallInt(this);
      }
      
      public java.lang.Object accept(javax.lang.model.type.TypeVisitor arg0, java.lang.Object arg1) {
          return new java.lang.Object(accept_mid4.CallObject(this, arg0, arg1));
      }
      
      public TypeKind getKind() {
          return new TypeKind(getKind_mid5.CallObject(this));
      }
    }
}
