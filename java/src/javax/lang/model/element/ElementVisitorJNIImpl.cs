/*
 * Gives C# code a handle on a Java object that implements the element visitor interface, letting
 * it invoke the visitor's dispatch and per-kind visit methods through JNI. Method handles are
 * resolved once in the static constructor from the interface type itself, and each C# method
 * passes this, the element and the optional extra argument to its handle. Every result is wrapped
 * as a plain java.lang.Object, so callers receive only that type's members whatever the visitor
 * actually returned. Instances are made only from an existing Java reference, since no other
 * constructor is declared.
 */
using System;
using Caffeine.Jni;

namespace javax.lang.model.element
{
    public sealed class ElementVisitorJNIImpl :
        java.lang.Object,
        javax.lang.model.element.ElementVisitor
    {
        /// <summary>
        /// Names the interface rather than a concrete class, so the handles below are the
        /// interface's methods, looked up once for all instances.
        /// </summary>
        private static readonly JClass clazz;
        private static readonly JMethod visit_mid0;
        /// <summary>
        /// The one-argument visit overload has its own descriptor without the trailing Object
        /// parameter and therefore needs its own handle.
        /// </summary>
        private static readonly JMethod visit_mid1;
        /// <summary>
        /// visitUnknown takes a plain Element, like visit, while the per-kind methods below take
        /// the narrower element interfaces named in their descriptors.
        /// </summary>
        private static readonly JMethod visitUnknown_mid2;
        private static readonly JMethod visitType_mid3;
        private static readonly JMethod visitExecutable_mid4;
        private static readonly JMethod visitPackage_mid5;
        private static readonly JMethod visitTypeParameter_mid6;
        private static readonly JMethod visitVariable_mid7;
        
        static ElementVisitorJNIImpl()
        {
            clazz = JClass.ForName("javax/lang/model/element/ElementVisitor");
            
            // visit(javax.lang.model.element.Element arg0, java.lang.Object arg1): java.lang.Object
            visit_mid0 = clazz.GetMethod("visit", "(Ljavax/lang/model/element/Element;Ljava/lang/Object;)Ljava/lang/Object;");
            
            // visit(javax.lang.model.element.Element arg0): java.lang.Object
            visit_mid1 = clazz.GetMethod("visit", "(Ljavax/lang/model/element/Element;)Ljava/lang/Object;");
            
            // visitUnknown(javax.lang.model.element.Element arg0, java.lang.Object arg1): java.lang.Object
            visitUnknown_mid2 = clazz.GetMethod("visitUnknown", "(Ljavax/lang/model/element/Element;Ljava/lang/Object;)Ljava/lang/Object;");
            
            // visitType(javax.lang.model.element.TypeElement arg0, java.lang.Object arg1): java.lang.Object
            visitType_mid3 = clazz.GetMethod("visitType", "(Ljavax/lang/model/element/TypeElement;Ljava/lang/Object;)Ljava/lang/Object;");
            
            // visitExecutable(javax.lang.model.element.ExecutableElement arg0, java.lang.Object arg1): java.lang.Object
            visitExecutable_mid4 = clazz.GetMethod("visitExecutable", "(Ljavax/lang/model/element/ExecutableElement;Ljava/lang/Object;)Ljava/lang/Object;");
            
            // visitPackage(javax.lang.model.element.PackageElement arg0, java.lang.Object arg1): java.lang.Object
            visitPackage_mid5 = clazz.GetMethod("visitPackage", "(Ljavax/lang/model/element/PackageElement;Ljava/lang/Object;)Ljava/lang/Object;");
            
            // visitTypeParameter(javax.lang.model.element.TypeParameterElement arg0, java.lang.Object arg1): java.lang.Object
            visitTypeParameter_mid6 = clazz.GetMethod("visitTypeParameter", "(Ljavax/lang/model/element/TypeParameterElement;Ljava/lang/Object;)Ljava/lang/Object;");
            
            // visitVariable(javax.lang.model.element.VariableElement arg0, java.lang.Object arg1): java.lang.Object
            visitVariable_mid7 = clazz.GetMethod("visitVariable", "(Ljavax/lang/model/element/VariableElement;Ljava/lang/Object;)Ljava/lang/Object;");
        }
        
        /// <summary>
        /// The only constructor, so an instance always wraps a Java reference obtained elsewhere
        /// rather than creating a Java visitor.
        /// </summary>
        public ElementVisitorJNIImpl(JObject other) : base(other) { }
        
        public static JClass JClass
        { get { return clazz; } }
        
        public java.lang.Object visit(javax.lang.model.element.Element arg0, java.lang.Object arg1)
        {
            // The element and extra argument are passed as they are; whatever Java returns is
            // wrapped as java.lang.Object with no null check.
            var __ret = new java.lang.Object(visit_mid0.CallObject(this, arg0, arg1));
            return __ret;
        }
        
        public java.lang.Object visit(javax.lang.model.element.Element arg0)
        {
            // Passes only the element, matching the one-parameter descriptor.
            var __ret = new java.lang.Object(visit_mid1.CallObject(this, arg0));
            return __ret;
        }
        
        public java.lang.Object visitUnknown(javax.lang.model.element.Element arg0, java.lang.Object arg1)
        {
            var __ret = new java.lang.Object(visitUnknown_mid2.CallObject(this, arg0, arg1));
            return __ret;
        }
        
        public java.lang.Object visitType(javax.lang.model.element.TypeElement arg0, java.lang.Object arg1)
        {
            // The TypeElement parameter type ensures at compile time that only type elements reach
            // visitType, matching its descriptor.
            var __ret = new java.lang.Object(visitType_mid3.CallObject(this, arg0, arg1));
            return __ret;
        }
        
        public java.lang.Object visitExecutable(javax.lang.model.element.ExecutableElement arg0, java.lang.Object arg1)
        {
            var __ret = new java.lang.Object(visitExecutable_mid4.CallObject(this, arg0, arg1));
            return __ret;
        }
        
        public java.lang.Object visitPackage(javax.lang.model.element.PackageElement arg0, java.lang.Object arg1)
        {
            var __ret = new java.lang.Object(visitPackage_mid5.CallObject(this, arg0, arg1));
            return __ret;
        }
        
        public java.lang.Object visitTypeParameter(javax.lang.model.element.TypeParameterElement arg0, java.lang.Object arg1)
        {
            var __ret = new java.lang.Object(visitTypeParameter_mid6.CallObject(this, arg0, arg1));
            return __ret;
        }
        
        public java.lang.Object visitVariable(javax.lang.model.element.VariableElement arg0, java.lang.Object arg1)
        {
            // Like the other visit methods, the result keeps only its java.lang.Object view.
            var __ret = new java.lang.Object(visitVariable_mid7.CallObject(this, arg0, arg1));
            return __ret;
        }
    }
}
