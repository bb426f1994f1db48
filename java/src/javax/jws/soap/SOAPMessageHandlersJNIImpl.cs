/*
 * Gives C# access to a Java javax.jws.soap.SOAPMessageHandlers annotation instance. It has no Java
 * constructor and only wraps an existing object. The static constructor looks up the value,
 * equals, toString, hashCode and annotationType methods on the annotation interface. Object
 * results come back as JObject and are wrapped in the matching C# type before they are returned.
 */
using System;
using Caffeine.Jni;
namespace javax.jws.soap
{
    public sealed class SOAPMessageHandlersJNIImpl : java.lang.Object, SOAPMessageHandlers, java.lang.annotation.Annotation
    {
        static SOAPMessageHandlersJNIImpl() {
			clazz = JClass.ForName("javax/jws/soap/SOAPMessageHandlers");
			value_mid0 = clazz.GetMethod("value", "()[Ljavax/jws/soap/SOAPMessageHandler;");
			equals_mid1 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
			toString_mid2 = clazz.GetMethod("toString", "()Ljava/lang/String;");
			hashCode_mid3 = clazz.GetMethod("hashCode", "()I");
			annotationType_mid4 = clazz.GetMethod("annotationType", "()Ljava/lang/Class;");
		}
		
		public SOAPMessageHandlersJNIImpl (Caffeine.Jni.JObject other) : base(other) {}
		
		static JClass clazz;
		public static JClass JClass {get {return clazz;}}

		static JMethod value_mid0;
		public SOAPMessageHandler [] value ()
		{
			// Turns the returned array reference into a JObjectArray. Its Elements are then cast
			// through object to SOAPMessageHandlerJNIImpl[] rather than wrapped one element at a
			// time.
			JObject obj = value_mid0.CallObject ((Caffeine.Jni.JObject)this);
			JObjectArray _jarray = new JObjectArray (obj);
			SOAPMessageHandler [] convert_array___return = (SOAPMessageHandlerJNIImpl [])(object)(((JArray)_jarray).Elements);
			return convert_array___return;
		}

		static JMethod equals_mid1;
		public bool equals (java.lang.Object arg0)
		{
			JMethod m = equals_mid1;
			SOAPMessageHandlersJNIImpl t = this;
			bool __return;
			object[] jargs = new object[1];
			jargs [0] = arg0;
			// CallBoolean returns the Java boolean result directly.
			__return = m.CallBoolean ((Caffeine.Jni.JObject)t, jargs);
			return __return;
		}

		static JMethod toString_mid2;
		public java.lang.String toString ()
		{
			java.lang.String __return = new java.lang.String (
					toString_mid2.CallObject ((Caffeine.Jni.JObject)this));
			return __return;
		}

		static JMethod hashCode_mid3;
		public int hashCode ()
		{
			int __return = hashCode_mid3.CallInt ((Caffeine.Jni.JObject)this);
			return __return;
		}

		static JMethod annotationType_mid4;
		public java.lang.Class annotationType ()
		{
			java.lang.Class __return = new java.lang.Class (
					annotationType_mid4.CallObject ((Caffeine.Jni.JObject)this));
			return __return;
		}
    }
}
