/*
 * Gives C# a concrete Element for Java objects that implement the javax.lang.model Element
 * interface, forwarding each method through JNI. The method handles are looked up on the interface
 * itself, so they work for any implementing Java class. Object results are rewrapped in the
 * matching JNI implementation wrappers. Only getAnnotation and getEnclosingElement check for a
 * null result.
 */
using Caffeine.Jni;
using System;

namespace javax.lang.model.element
{
    /// <summary>
    /// Sealed and constructible only from an existing JObject, since an interface has no Java
    /// constructor to call.
    /// </summary>
    public sealed class ElementJNIImpl : java.lang.Object, Element
    {
        public static JClass JClass { get; } = JClass.ForName("javax/lang/model/element/Element");

        public ElementJNIImpl(JObject other) : base(other)
        {
        }

        static JMethod equals_mid0 = JClass.GetMethod("equals", "(Ljava/lang/Object;)Z");
        static JMethod hashCode_mid1 = JClass.GetMethod("hashCode", "()I");
        static JMethod getModifiers_mid2 = JClass.GetMethod("getModifiers", "()Ljava/util/Set;");
        static JMethod getAnnotation_mid3 = JClass.GetMethod("getAnnotation", "(Ljava/lang/Class;)Ljava/lang/annotation/Annotation;");
        static JMethod getSimpleName_mid4 = JClass.GetMethod("getSimpleName", "()Ljavax/lang/model/element/Name;");
        static JMethod asType_mid5 = JClass.GetMethod("asType", "()Ljavax/lang/model/type/TypeMirror;");
        static JMethod accept_mid6 = JClass.GetMethod("accept", "(Ljavax/lang/model/element/ElementVisitor;Ljava/lang/Object;)Ljava/lang/Object;");
        static JMethod getKind_mid7 = JClass.GetMethod("getKind", "()Ljavax/lang/model/element/ElementKind;");
        static JMethod getAnnotationMirrors_mid8 = JClass.GetMethod("getAnnotationMirrors", "()Ljava/util/List;");
        static JMethod getEnclosedElements_mid9 = JClass.GetMethod("getEnclosedElements", "()Ljava/util/List;");
        static JMethod getEnclosingElement_mid10 = JClass.GetMethod("getEnclosingElement", "()Ljavax/lang/model/element/Element;");

        public bool equals(java.lang.Object arg0) => equals_mid0.CallBoolean(this, arg0);
        public int hashCode() => hashCode_mid1.CallInt(this);
        public java.util.Set getModifiers() => new java.util.SetJNIImpl(getModifiers_mid2.CallObject(this));
        /// <summary>
        /// Whatever non-null object comes back is wrapped in an Annotation wrapper; a null result
        /// gives null.
        /// </summary>
        public java.lang.annotation.Annotation getAnnotation(java.lang.Class arg0) => getAnnotation_mid3.CallObject(this, arg0) is JObject o ? new java.lang.annotation.AnnotationJNIImpl(o) : null;
        public Name getSimpleName() => new NameJNIImpl(getSimpleName_mid4.CallObject(this));
        public javax.lang.model.type.TypeMirror asType() => new javax.lang.model.type.TypeMirrorJNIImpl(asType_mid5.CallObject(this));
        /// <summary>
        /// The visitor's result comes back as a plain java.lang.Object wrapper, whatever its Java
        /// type is.
        /// </summary>
        public java.lang.Object accept(ElementVisitor arg0, java.lang.Object arg1) => new java.lang.Object(accept_mid6.CallObject(this, arg0, arg1));
        /// <summary>
        /// ElementKind is wrapped directly through its own constructor rather than through a JNI
        /// implementation class.
        /// </summary>
        public ElementKind getKind() => new ElementKind(getKind_mid7.CallObject(this));
        public java.util.List getAnnotationMirrors() => new java.util.ListJNIImpl(getAnnotationMirrors_mid8.CallObject(this));
        public java.util.List getEnclosedElements() => new java.util.ListJNIImpl(getEnclosedElements_mid9.CallObject(this));
        /// <summary>
        /// A null from Java gives null here, and any other result becomes a new ElementJNIImpl, so
        /// walking enclosing elements upward ends at null.
        /// </summary>
        public Element getEnclosingElement() => getEnclosingElement_mid10.CallObject(this) is JObject o ? new ElementJNIImpl(o) : null;
    }
}
