/*
 * Wraps a Java DOMConfiguration object reference so C# code can use it through the
 * DOMConfiguration interface. The static constructor resolves the Java class and four method
 * handles once, by name and JNI type descriptor. Each instance method then makes one call through
 * a cached handle on the wrapped object and turns the result into a C# value or a new wrapper.
 */
namespace org.w3c.dom
{
	
	using System;
	
	using Caffeine.Jni;
    
    
    public sealed class DOMConfigurationJNIImpl : java.lang.Object, DOMConfiguration
    {
		
		private static readonly JClass clazz;
		
		private static readonly JMethod getParameter_mid0;

		private static readonly JMethod setParameter_mid1;

		private static readonly JMethod canSetParameter_mid2;

		private static readonly JMethod getParameterNames_mid3;

		/// <summary>
		/// Runs once before the class is first used; clazz is assigned first because every
		/// GetMethod call below is made on it.
		/// </summary>
		static DOMConfigurationJNIImpl()
		{
            clazz = JClass.ForName("org/w3c/dom/DOMConfiguration");
			getParameter_mid0 = DOMConfigurationJNIImpl.clazz.GetMethod("getParameter", "(Ljava/lang/String;)Ljava/lang/Object;");
			setParameter_mid1 = DOMConfigurationJNIImpl.clazz.GetMethod("setParameter", "(Ljava/lang/String;Ljava/lang/Object;)V");
			canSetParameter_mid2 = DOMConfigurationJNIImpl.clazz.GetMethod("canSetParameter", "(Ljava/lang/String;Ljava/lang/Object;)Z");
			getParameterNames_mid3 = DOMConfigurationJNIImpl.clazz.GetMethod("getParameterNames", "()Lorg/w3c/dom/DOMStringList;");
		}
        
        public DOMConfigurationJNIImpl(JObject other) : 
                base(other)
        {
		}
        
        public static JClass JClass
        {
            get
            {
                return DOMConfigurationJNIImpl.clazz;
            }
        }
        
        public java.lang.Object getParameter(java.lang.String arg0)
        {
            // A new wrapper is built on every call, so two calls never return the same C#
            // instance, even when both refer to one Java object.
            java.lang.Object __return_val = new java.lang.Object(DOMConfigurationJNIImpl.getParameter_mid0.CallObject(this, arg0));
            return __return_val;
        }
        
        public void setParameter(java.lang.String arg0, java.lang.Object arg1)
        {
            DOMConfigurationJNIImpl.setParameter_mid1.CallVoid(this, arg0, arg1);
        }
        
        public bool canSetParameter(java.lang.String arg0, java.lang.Object arg1)
        {
            bool __return_val = DOMConfigurationJNIImpl.canSetParameter_mid2.CallBoolean(this, arg0, arg1);
            return __return_val;
        }
        
        public DOMStringList getParameterNames()
        {
            // The Java result is wrapped as DOMStringListJNIImpl, which is how it is exposed
            // through the DOMStringList return type.
            DOMStringListJNIImpl __return_val = new DOMStringListJNIImpl(DOMConfigurationJNIImpl.getParameterNames_mid3.CallObject(this));
            return __return_val;
        }
    }
}
