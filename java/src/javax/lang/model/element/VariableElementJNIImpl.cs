/*
 * Presents a Java VariableElement, an element from Java's annotation-processing model, as a C#
 * VariableElement. Handles are resolved on the Java interface, so any implementing object can be
 * wrapped through the sole constructor. Each method forwards to the Java object and wraps the
 * returned reference in the wrapper for the declared return type, such as SetJNIImpl, NameJNIImpl
 * or TypeMirrorJNIImpl. Only getAnnotation checks for null before wrapping.
 */
using Caffeine.Jni;

namespace javax.lang.model.element {

    public sealed class VariableElementJNIImpl : java.lang.Object, VariableElement {
      private static readonly JClass clazz;
      private static readonly JMethod getConstantValue_mid0;
      private static readonly JMethod equals_mid1;
      private static readonly JMethod hashCode_mid2;
      private static readonly JMethod getModifiers_mid3;
      private static readonly JMethod getAnnotation_mid4;
      private static readonly JMethod getSimpleName_mid5;
      private static readonly JMethod asType_mid6;
      private static readonly JMethod accept_mid7;
      private static readonly JMethod getKind_mid8;
      private static readonly JMethod getAnnotationMirrors_mid9;
      private static readonly JMethod getEnclosedElements_mid10;
      private static readonly JMethod getEnclosingElement_mid11;

      static VariableElementJNIImpl() {
        clazz = JClass.ForName("javax/lang/model/element/VariableElement");
        getConstantValue_mid0 = clazz.GetMethod("getConstantValue", "()Ljava/lang/Object;");
        equals_mid1 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
        hashCode_mid2 = clazz.GetMethod("hashCode", "()I");
        getModifiers_mid3 = clazz.GetMethod("getModifiers", "()Ljava/util/Set;");
        getAnnotation_mid4 = clazz.GetMethod("getAnnotation", "(Ljava/lang/Class;)Ljava/lang/annotation/Annotation;");
        getSimpleName_mid5 = clazz.GetMethod("getSimpleName", "()Ljavax/lang/model/element/Name;");
        asType_mid6 = clazz.GetMethod("asType", "()Ljavax/lang/model/type/TypeMirror;");
        accept_mid7 = clazz.GetMethod("accept", "(Ljavax/lang/model/element/ElementVisitor;Ljava/lang/Object;)Ljava/lang/Object;");
        getKind_mid8 = clazz.GetMethod("getKind", "()Ljavax/lang/model/element/ElementKind;");
        getAnnotationMirrors_mid9 = clazz.GetMethod("getAnnotationMirrors", "()Ljava/util/List;");
        getEnclosedElements_mid10 = clazz.GetMethod("getEnclosedElements", "()Ljava/util/List;");
        getEnclosingElement_mid11 = clazz.GetMethod("getEnclosingElement", "()Ljavax/lang/model/element/Element;");
      }

      public VariableElementJNIImpl(JObject other)
        : base(other)
      {
      }

      public static JClass JClass {get {return clazz;}}

      /// <summary>
      /// For a final field initialized with a compile-time constant, Java returns that value;
      /// otherwise it returns null. Here the result is wrapped as a plain java.lang.Object.
      /// </summary>
      public java.lang.Object getConstantValue() {
        return new java.lang.Object(getConstantValue_mid0.CallObject(this));
      }

      /// <summary>
      /// These lowercase names are separate from C#'s Equals and GetHashCode and do not override
      /// them. They always call Java's equals and hashCode.
      /// </summary>
      public bool equals(java.lang.Object arg0) {
        return equals_mid1.CallBoolean(this, arg0);
      }

      public int hashCode() {
        return hashCode_mid2.CallInt(this);
      }

      /// <summary>
      /// The set holds Java Modifier values such as public, static or final, wrapped as SetJNIImpl.
      /// </summary>
      public java.util.Set getModifiers() {
        return new java.util.SetJNIImpl(getModifiers_mid3.CallObject(this));
      }

      /// <summary>
      /// The Java result is wrapped as AnnotationJNIImpl regardless of the annotation type
      /// requested through arg0; an absent annotation gives null.
      /// </summary>
      public java.lang.annotation.Annotation getAnnotation(java.lang.Class arg0) {
        var result = getAnnotation_mid4.CallObject(this, arg0);
        return result == null ? null : new java.lang.annotation.AnnotationJNIImpl(result);
      }

      public Name getSimpleName() {
        return new NameJNIImpl(getSimpleName_mid5.CallObject(this));
      }

      public javax.lang.model.type.TypeMirror asType() {
        return new javax.lang.model.type.TypeMirrorJNIImpl(asType_mid6.CallObject(this));
      }

      /// <summary>
      /// Java calls back the visitor's method for variable elements and passes arg1 through as the
      /// extra parameter. The visitor's return value comes back wrapped as java.lang.Object.
      /// </summary>
      public java.lang.Object accept(ElementVisitor arg0, java.lang.Object arg1) {
        return new java.lang.Object(accept_mid7.CallObject(this, arg0, arg1));
      }

      /// <summary>
      /// The Java enum constant comes back wrapped in ElementKind; for variables it is, for
      /// example, FIELD, PARAMETER or LOCAL_VARIABLE.
      /// </summary>
      public ElementKind getKind() {
        return new ElementKind(getKind_mid8.CallObject(this));
      }

      public java.util.List getAnnotationMirrors() {
        return new java.util.ListJNIImpl(getAnnotationMirrors_mid9.CallObject(this));
      }

      /// <summary>
      /// Variables enclose no elements in Java's model, so this list is normally empty.
      /// </summary>
      public java.util.List getEnclosedElements() {
        return new java.util.ListJNIImpl(getEnclosedElements_mid10.CallObject(this));
      }

      /// <summary>
      /// For a field this is the type that declares it. It is wrapped as the general
      /// ElementJNIImpl, whatever the Java element's actual kind.
      /// </summary>
      public Element getEnclosingElement() {
        return new ElementJNIImpl(getEnclosingElement_mid11.CallObject(this));
      }

    }
}
