/*
 * Presents a Java TypeParameterElement, one type parameter of a generic class or method, as a C#
 * object. Method IDs are bound once on the Java interface; each call forwards to the wrapped
 * object and puts the returned reference in a matching C# wrapper such as ListJNIImpl, SetJNIImpl
 * or ElementJNIImpl. Results are not cached, so every call crosses into Java and builds a new
 * wrapper.
 */
using Caffeine.Jni;
using java.lang;
using java.lang.annotation;
using java.util;
using javax.lang.model;
using javax.lang.model.element;
using javax.lang.model.type;
namespace javax.lang.model.element
{
    public sealed class TypeParameterElementJNIImpl : Object, TypeParameterElement, Element
    {
        private static readonly JClass clazz;
        private static readonly JMethod getBounds_mid0;
        private static readonly JMethod getGenericElement_mid1;
        private static readonly JMethod getEnclosingElement_mid2;
        private static readonly JMethod equals_mid3;
        private static readonly JMethod hashCode_mid4;
        private static readonly JMethod getModifiers_mid5;
        private static readonly JMethod getAnnotation_mid6;
        private static readonly JMethod getSimpleName_mid7;
        private static readonly JMethod asType_mid8;
        private static readonly JMethod accept_mid9;
        private static readonly JMethod getKind_mid10;
        private static readonly JMethod getAnnotationMirrors_mid11;
        private static readonly JMethod getEnclosedElements_mid12;
        static TypeParameterElementJNIImpl()
        {
            clazz = JClass.ForName("javax/lang/model/element/TypeParameterElement");
            getBounds_mid0 = clazz.GetMethod("getBounds", "()Ljava/util/List;");
            getGenericElement_mid1 = clazz.GetMethod("getGenericElement", "()Ljavax/lang/model/element/Element;");
            getEnclosingElement_mid2 = clazz.GetMethod("getEnclosingElement", "()Ljavax/lang/model/element/Element;");
            equals_mid3 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            hashCode_mid4 = clazz.GetMethod("hashCode", "()I");
            getModifiers_mid5 = clazz.GetMethod("getModifiers", "()Ljava/util/Set;");
            getAnnotation_mid6 = clazz.GetMethod("getAnnotation", "(Ljava/lang/Class;)Ljava/lang/annotation/Annotation;");
            getSimpleName_mid7 = clazz.GetMethod("getSimpleName", "()Ljavax/lang/model/element/Name;");
            asType_mid8 = clazz.GetMethod("asType", "()Ljavax/lang/model/type/TypeMirror;");
            accept_mid9 = clazz.GetMethod("accept", "(Ljavax/lang/model/element/ElementVisitor;Ljava/lang/Object;)Ljava/lang/Object;");
            getKind_mid10 = clazz.GetMethod("getKind", "()Ljavax/lang/model/element/ElementKind;");
            getAnnotationMirrors_mid11 = clazz.GetMethod("getAnnotationMirrors", "()Ljava/util/List;");
            getEnclosedElements_mid12 = clazz.GetMethod("getEnclosedElements", "()Ljava/util/List;");
        }

        public TypeParameterElementJNIImpl(JObject other) : base(other)
        {
        }

        public static JClass JClass
        {
            get
            {
                return clazz;
            }
        }

        /// <summary>
        /// The returned Java list is wrapped as ListJNIImpl, the same wrapper that
        /// getAnnotationMirrors and getEnclosedElements use.
        /// </summary>
        public List getBounds()
        {
            ListJNIImpl res = new ListJNIImpl(getBounds_mid0.CallObject(this));
            return res;
        }

        /// <summary>
        /// getGenericElement and getEnclosingElement bind separate Java methods, but both hand back
        /// an ElementJNIImpl, the general Element wrapper, not a class- or method-specific one.
        /// </summary>
        public Element getGenericElement()
        {
            ElementJNIImpl res = new ElementJNIImpl(getGenericElement_mid1.CallObject(this));
            return res;
        }

        public Element getEnclosingElement()
        {
            ElementJNIImpl res = new ElementJNIImpl(getEnclosingElement_mid2.CallObject(this));
            return res;
        }

        /// <summary>
        /// These call the Java equals and hashCode, so comparison follows the Java implementation;
        /// they do not override C# Equals or GetHashCode.
        /// </summary>
        public bool equals(Object arg0)
        {
            bool res = equals_mid3.CallBoolean(this, arg0);
            return res;
        }

        public int hashCode()
        {
            int res = hashCode_mid4.CallInt(this);
            return res;
        }

        public Set getModifiers()
        {
            SetJNIImpl res = new SetJNIImpl(getModifiers_mid5.CallObject(this));
            return res;
        }

        /// <summary>
        /// Unlike the other getters, this one checks the returned handle: a missing annotation
        /// gives C# null instead of a wrapper around a null reference.
        /// </summary>
        public Annotation getAnnotation(Class arg0)
        {
            JObject obj = getAnnotation_mid6.CallObject(this, arg0);
            AnnotationJNIImpl res = obj == null ? null : new AnnotationJNIImpl(obj);
            return res;
        }

        public Name getSimpleName()
        {
            NameJNIImpl res = new NameJNIImpl(getSimpleName_mid7.CallObject(this));
            return res;
        }

        public TypeMirror asType()
        {
            TypeMirrorJNIImpl res = new TypeMirrorJNIImpl(asType_mid8.CallObject(this));
            return res;
        }

        /// <summary>
        /// Passes the visitor and the extra argument to the Java accept; whatever the visitor
        /// returns is wrapped as a plain Object.
        /// </summary>
        public Object accept(ElementVisitor arg0, Object arg1)
        {
            Object res = new Object(accept_mid9.CallObject(this, arg0, arg1));
            return res;
        }

        /// <summary>
        /// The kind comes back as a Java ElementKind constant wrapped in a new ElementKind on each
        /// call; for a type parameter element Java reports TYPE_PARAMETER.
        /// </summary>
        public ElementKind getKind()
        {
            ElementKind res = new ElementKind(getKind_mid10.CallObject(this));
            return res;
        }

        public List getAnnotationMirrors()
        {
            ListJNIImpl res = new ListJNIImpl(getAnnotationMirrors_mid11.CallObject(this));
            return res;
        }

        public List getEnclosedElements()
        {
            ListJNIImpl res = new ListJNIImpl(getEnclosedElements_mid12.CallObject(this));
            return res;
        }
    }
}
