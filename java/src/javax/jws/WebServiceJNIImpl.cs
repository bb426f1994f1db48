/*
 * Presents a Java WebService annotation instance to C# by forwarding each accessor across JNI to
 * the held Java object. The static constructor resolves the annotation type and one method ID per
 * accessor once, and each instance method then calls its ID with this wrapper as receiver. String
 * results are wrapped in java.lang.String, equals and hashCode return primitives directly, and
 * annotationType returns a java.lang.Class wrapper. Type names are fully qualified because
 * Caffeine.Jni is not imported.
 */
using System;

namespace javax.jws
{
    public sealed class WebServiceJNIImpl : java.lang.Object, global::javax.jws.WebService, java.lang.annotation.Annotation
    {
        /// <summary>
        /// Handle to the annotation type javax/jws/WebService; each ID below is looked up on it.
        /// </summary>
        static readonly Caffeine.Jni.JClass clazz;
        static readonly Caffeine.Jni.JMethod name_mid0;
        static readonly Caffeine.Jni.JMethod targetNamespace_mid1;
        static readonly Caffeine.Jni.JMethod endpointInterface_mid2;
        static readonly Caffeine.Jni.JMethod portName_mid3;
        static readonly Caffeine.Jni.JMethod serviceName_mid4;
        static readonly Caffeine.Jni.JMethod wsdlLocation_mid5;
        static readonly Caffeine.Jni.JMethod equals_mid6;
        static readonly Caffeine.Jni.JMethod toString_mid7;
        static readonly Caffeine.Jni.JMethod hashCode_mid8;
        static readonly Caffeine.Jni.JMethod annotationType_mid9;

        static WebServiceJNIImpl()
        {
            clazz = Caffeine.Jni.JClass.ForName("javax/jws/WebService");
            // The six element accessors take no parameters and return String, per their
            // ()Ljava/lang/String; descriptors.
            name_mid0 = clazz.GetMethod("name", "()Ljava/lang/String;");
            targetNamespace_mid1 = clazz.GetMethod("targetNamespace", "()Ljava/lang/String;");
            endpointInterface_mid2 = clazz.GetMethod("endpointInterface", "()Ljava/lang/String;");
            portName_mid3 = clazz.GetMethod("portName", "()Ljava/lang/String;");
            serviceName_mid4 = clazz.GetMethod("serviceName", "()Ljava/lang/String;");
            wsdlLocation_mid5 = clazz.GetMethod("wsdlLocation", "()Ljava/lang/String;");
            equals_mid6 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            toString_mid7 = clazz.GetMethod("toString", "()Ljava/lang/String;");
            hashCode_mid8 = clazz.GetMethod("hashCode", "()I");
            annotationType_mid9 = clazz.GetMethod("annotationType", "()Ljava/lang/Class;");
        }

        public WebServiceJNIImpl(Caffeine.Jni.JObject other) : base(other)
        {
            // JNI wrapper object
        }

        public static Caffeine.Jni.JClass JClass { get { return clazz; } }

        public java.lang.String name()
        {
            // Each call builds a new String wrapper around the reference Java returns; no value is
            // cached on the C# side.
            var __ret = new java.lang.String(name_mid0.CallObject(this));
            return __ret;
        }

        public java.lang.String targetNamespace()
        {
            var __ret = new java.lang.String(targetNamespace_mid1.CallObject(this));
            return __ret;
        }

        public java.lang.String endpointInterface()
        {
            var __ret = new java.lang.String(endpointInterface_mid2.CallObject(this));
            return __ret;
        }

        public java.lang.String portName()
        {
            var __ret = new java.lang.String(portName_mid3.CallObject(this));
            return __ret;
        }

        public java.lang.String serviceName()
        {
            var __ret = new java.lang.String(serviceName_mid4.CallObject(this));
            return __ret;
        }

        public java.lang.String wsdlLocation()
        {
            var __ret = new java.lang.String(wsdlLocation_mid5.CallObject(this));
            return __ret;
        }

        public bool equals(java.lang.Object arg0)
        {
            // Equality is decided by the Java equals method, with arg0 passed as the compared
            // object.
            var __ret = equals_mid6.CallBoolean(this, arg0);
            return __ret;
        }

        public java.lang.String toString()
        {
            var __ret = new java.lang.String(toString_mid7.CallObject(this));
            return __ret;
        }

        public int hashCode()
        {
            var __ret = hashCode_mid8.CallInt(this);
            return __ret;
        }

        public java.lang.Class annotationType()
        {
            // Returned as a java.lang.Class wrapper, matching the ()Ljava/lang/Class; descriptor.
            var __ret = new java.lang.Class(annotationType_mid9.CallObject(this));
            return __ret;
        }
    }
}
