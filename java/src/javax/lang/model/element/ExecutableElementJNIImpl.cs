/*
 * Wraps a Java reference to an executable element, such as a method or constructor, so C# code can
 * query its signature, modifiers, annotations and place in the element tree through JNI. The
 * static constructor resolves the interface type once and caches one method handle per member.
 * Each C# method calls its handle with this as receiver and wraps any object result in the C# type
 * for what the descriptor returns: a JNIImpl class for interface types, which cannot be
 * instantiated directly, ElementKind for the kind, and plain java.lang.Object for accept. Only
 * getDefaultValue and getAnnotation check for a null result before wrapping.
 */
using System;
using Caffeine.Jni;

namespace javax.lang.model.element
{
    public sealed class ExecutableElementJNIImpl :
        java.lang.Object,
        javax.lang.model.element.ExecutableElement
    {
        /// <summary>
        /// Resolved from the interface type, so every handle below is an interface method looked up
        /// once for all instances.
        /// </summary>
        private static readonly JClass clazz;
        private static readonly JMethod getReturnType_mid0;
        private static readonly JMethod getSimpleName_mid1;
        private static readonly JMethod getTypeParameters_mid2;
        private static readonly JMethod getDefaultValue_mid3;
        private static readonly JMethod isVarArgs_mid4;
        private static readonly JMethod getParameters_mid5;
        private static readonly JMethod getThrownTypes_mid6;
        private static readonly JMethod equals_mid7;
        private static readonly JMethod hashCode_mid8;
        private static readonly JMethod getModifiers_mid9;
        private static readonly JMethod getAnnotation_mid10;
        private static readonly JMethod asType_mid11;
        /// <summary>
        /// The accept handle takes a visitor and an extra argument, the same pair that the
        /// visitor's per-kind methods receive.
        /// </summary>
        private static readonly JMethod accept_mid12;
        private static readonly JMethod getKind_mid13;
        private static readonly JMethod getAnnotationMirrors_mid14;
        private static readonly JMethod getEnclosedElements_mid15;
        private static readonly JMethod getEnclosingElement_mid16;
        
        static ExecutableElementJNIImpl()
        {
            clazz = JClass.ForName("javax/lang/model/element/ExecutableElement");
            
            // getReturnType(): javax.lang.model.type.TypeMirror
            getReturnType_mid0 = clazz.GetMethod("getReturnType", "()Ljavax/lang/model/type/TypeMirror;");
            
            // getSimpleName(): javax.lang.model.element.Name
            getSimpleName_mid1 = clazz.GetMethod("getSimpleName", "()Ljavax/lang/model/element/Name;");
            
            // getTypeParameters(): java.util.List
            getTypeParameters_mid2 = clazz.GetMethod("getTypeParameters", "()Ljava/util/List;");
            
            // getDefaultValue(): javax.lang.model.element.AnnotationValue
            getDefaultValue_mid3 = clazz.GetMethod("getDefaultValue", "()Ljavax/lang/model/element/AnnotationValue;");
            
            // isVarArgs(): bool
            isVarArgs_mid4 = clazz.GetMethod("isVarArgs", "()Z");
            
            // getParameters(): java.util.List
            getParameters_mid5 = clazz.GetMethod("getParameters", "()Ljava/util/List;");
            
            // getThrownTypes(): java.util.List
            getThrownTypes_mid6 = clazz.GetMethod("getThrownTypes", "()Ljava/util/List;");
            
            // equals(java.lang.Object arg0): bool
            equals_mid7 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            
            // hashCode(): int
            hashCode_mid8 = clazz.GetMethod("hashCode", "()I");
            
            // getModifiers(): java.util.Set
            getModifiers_mid9 = clazz.GetMethod("getModifiers", "()Ljava/util/Set;");
            
            // getAnnotation(java.lang.Class arg0): java.lang.annotation.Annotation
            getAnnotation_mid10 = clazz.GetMethod("getAnnotation", "(Ljava/lang/Class;)Ljava/lang/annotation/Annotation;");
            
            // asType(): javax.lang.model.type.TypeMirror
            asType_mid11 = clazz.GetMethod("asType", "()Ljavax/lang/model/type/TypeMirror;");
            
            // accept(javax.lang.model.element.ElementVisitor arg0, java.lang.Object arg1): java.lang.Object
            accept_mid12 = clazz.GetMethod("accept", "(Ljavax/lang/model/element/ElementVisitor;Ljava/lang/Object;)Ljava/lang/Object;");
            
            // getKind(): javax.lang.model.element.ElementKind
            getKind_mid13 = clazz.GetMethod("getKind", "()Ljavax/lang/model/element/ElementKind;");
            
            // getAnnotationMirrors(): java.util.List
            getAnnotationMirrors_mid14 = clazz.GetMethod("getAnnotationMirrors", "()Ljava/util/List;");
            
            // getEnclosedElements(): java.util.List
            getEnclosedElements_mid15 = clazz.GetMethod("getEnclosedElements", "()Ljava/util/List;");
            
            // getEnclosingElement(): javax.lang.model.element.Element
            getEnclosingElement_mid16 = clazz.GetMethod("getEnclosingElement", "()Ljavax/lang/model/element/Element;");
        }
        
        /// <summary>
        /// The only constructor, so instances always wrap an existing Java reference, such as one
        /// returned by another wrapper.
        /// </summary>
        public ExecutableElementJNIImpl(JObject other) : base(other) { }
        
        public static JClass JClass
        { get { return clazz; } }
        
        public javax.lang.model.type.TypeMirror getReturnType()
        {
            // TypeMirror is an interface, so the Java result is wrapped in TypeMirrorJNIImpl; the
            // same pattern applies to Name, List, Set, AnnotationValue, Annotation and Element
            // below.
            var __ret = new javax.lang.model.type.TypeMirrorJNIImpl(getReturnType_mid0.CallObject(this));
            return __ret;
        }
        
        public javax.lang.model.element.Name getSimpleName()
        {
            var __ret = new javax.lang.model.element.NameJNIImpl(getSimpleName_mid1.CallObject(this));
            return __ret;
        }
        
        public java.util.List getTypeParameters()
        {
            // The list comes back as an untyped ListJNIImpl, so element types are not carried into
            // C#.
            var __ret = new java.util.ListJNIImpl(getTypeParameters_mid2.CallObject(this));
            return __ret;
        }
        
        public javax.lang.model.element.AnnotationValue getDefaultValue()
        {
            // Java returns null when the element is not an annotation member with a default.
            var __obj = getDefaultValue_mid3.CallObject(this);
            // Returning null here, rather than wrapping, keeps callers able to test the result
            // against null.
            if (__obj == null)
                return null;
            var __ret = new javax.lang.model.element.AnnotationValueJNIImpl(__obj);
            return __ret;
        }
        
        public bool isVarArgs()
        {
            var __ret = isVarArgs_mid4.CallBoolean(this);
            return __ret;
        }
        
        public java.util.List getParameters()
        {
            // Parameters are returned in a new wrapper on each call; nothing is cached on the C#
            // side.
            var __ret = new java.util.ListJNIImpl(getParameters_mid5.CallObject(this));
            return __ret;
        }
        
        public java.util.List getThrownTypes()
        {
            var __ret = new java.util.ListJNIImpl(getThrownTypes_mid6.CallObject(this));
            return __ret;
        }
        
        public bool equals(java.lang.Object arg0)
        {
            // Equality is decided by the Java equals on the wrapped object, with the argument
            // passed through unchanged.
            var __ret = equals_mid7.CallBoolean(this, arg0);
            return __ret;
        }
        
        public int hashCode()
        {
            var __ret = hashCode_mid8.CallInt(this);
            return __ret;
        }
        
        public java.util.Set getModifiers()
        {
            // The modifier set is wrapped as SetJNIImpl, an untyped view like the lists.
            var __ret = new java.util.SetJNIImpl(getModifiers_mid9.CallObject(this));
            return __ret;
        }
        
        public java.lang.annotation.Annotation getAnnotation(java.lang.Class arg0)
        {
            // The Class argument selects the annotation type; when the element has no such
            // annotation Java yields null, which is returned as null.
            var __obj = getAnnotation_mid10.CallObject(this, arg0);
            if (__obj == null)
                return null;
            var __ret = new java.lang.annotation.AnnotationJNIImpl(__obj);
            return __ret;
        }
        
        public javax.lang.model.type.TypeMirror asType()
        {
            var __ret = new javax.lang.model.type.TypeMirrorJNIImpl(asType_mid11.CallObject(this));
            return __ret;
        }
        
        public java.lang.Object accept(javax.lang.model.element.ElementVisitor arg0, java.lang.Object arg1)
        {
            // The visitor wrapper and extra argument go to Java as they are; the result keeps only
            // its java.lang.Object view, as with the visitor's own methods.
            var __ret = new java.lang.Object(accept_mid12.CallObject(this, arg0, arg1));
            return __ret;
        }
        
        public javax.lang.model.element.ElementKind getKind()
        {
            // ElementKind is a class, not an interface, so it is constructed directly from the
            // returned reference instead of through a JNIImpl wrapper.
            var __ret = new javax.lang.model.element.ElementKind(getKind_mid13.CallObject(this));
            return __ret;
        }
        
        public java.util.List getAnnotationMirrors()
        {
            var __ret = new java.util.ListJNIImpl(getAnnotationMirrors_mid14.CallObject(this));
            return __ret;
        }
        
        public java.util.List getEnclosedElements()
        {
            // Enclosed and enclosing elements let callers walk the element tree down and up, each
            // step yielding fresh wrappers.
            var __ret = new java.util.ListJNIImpl(getEnclosedElements_mid15.CallObject(this));
            return __ret;
        }
        
        public javax.lang.model.element.Element getEnclosingElement()
        {
            // The enclosing element is wrapped as the general ElementJNIImpl whatever its actual
            // kind.
            var __ret = new javax.lang.model.element.ElementJNIImpl(getEnclosingElement_mid16.CallObject(this));
            return __ret;
        }
    }
}
