/*
 * Wraps the nested Java class java/security/Provider$Service as Provider.Service. The static
 * constructor resolves its six-argument constructor and eight method handles once, and each member
 * calls the Java method on this object and wraps the result. getProvider links back to the outer
 * wrapper by returning the owning provider through ProviderJNIImpl.
 */
using java.lang;
using java.io;
using java.security;
using javax.security.auth;
using javax.security.auth.callback;
namespace java.security {
	public abstract partial class Provider {
		/// <immutable/>
		/// <class/>
		/// <description>
		/// This class provides wrappers for methods in java.security.Provider$Service. 
		/// </description>
		public class Service : java.lang.Object {
			
			private static readonly Caffeine.Jni.JClass clazz;
			private static readonly Caffeine.Jni.JConstructor ctor0;
			private static readonly Caffeine.Jni.JMethod newInstance_mid0;
			private static readonly Caffeine.Jni.JMethod getType_mid1;
			private static readonly Caffeine.Jni.JMethod getClassName_mid2;
			private static readonly Caffeine.Jni.JMethod getAlgorithm_mid3;
			private static readonly Caffeine.Jni.JMethod getAttribute_mid4;
			private static readonly Caffeine.Jni.JMethod getProvider_mid5;
			private static readonly Caffeine.Jni.JMethod supportsParameter_mid6;
			private static readonly Caffeine.Jni.JMethod toString_mid7;
			static Service() {
				clazz = Caffeine.Jni.JClass.ForName("java/security/Provider$Service");
				// The constructor descriptor fixes the argument order: a Provider, then three
				// Strings, then a List and a Map, returning void as constructors do in the JVM.
				ctor0 = clazz.GetConstructor("(Ljava/security/Provider;Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;Ljava/util/List;Ljava/util/Map;)V");
				newInstance_mid0 = clazz.GetMethod("newInstance", "(Ljava/lang/Object;)Ljava/lang/Object;");
				getType_mid1 = clazz.GetMethod("getType", "()Ljava/lang/String;");
				getClassName_mid2 = clazz.GetMethod("getClassName", "()Ljava/lang/String;");
				getAlgorithm_mid3 = clazz.GetMethod("getAlgorithm", "()Ljava/lang/String;");
				getAttribute_mid4 = clazz.GetMethod("getAttribute", "(Ljava/lang/String;)Ljava/lang/String;");
				getProvider_mid5 = clazz.GetMethod("getProvider", "()Ljava/security/Provider;");
				supportsParameter_mid6 = clazz.GetMethod("supportsParameter", "(Ljava/lang/Object;)Z");
				toString_mid7 = clazz.GetMethod("toString", "()Ljava/lang/String;");
			}
		
			/// <summary>
			/// Creates a new Java Service. The six arguments go to ctor0 in the order of its
			/// descriptor; in Java they are the provider, type, algorithm, class name, aliases and
			/// attributes, so swapping the String arguments changes which of these each one sets.
			/// </summary>
			public Service(java.security.Provider arg0, java.lang.String arg1, java.lang.String arg2, java.lang.String arg3, java.util.List arg4, java.util.Map arg5)
				: base(ctor0, arg0, arg1, arg2, arg3, arg4, arg5) {
			}
			
			protected Service(Caffeine.Jni.JConstructor ctr, params object[] args)
				: base(ctr, args) {
			}
		
			/// <summary>
			/// Wraps an existing Java Service reference, as Provider.getService does with the
			/// object it receives.
			/// </summary>
			public Service(Caffeine.Jni.JObject other) : base(other) {}
		        
			/// <summary>
			/// Gets the `JClass` object wrapping the Java class java.security.Provider$Service.
			/// </summary>
			public static Caffeine.Jni.JClass JClass { get { return clazz; } }
		
			/// <summary>
			/// Passes the constructor parameter through and wraps the new Java instance, whose
			/// result is typed only as java.lang.Object.
			/// </summary>
			public virtual java.lang.Object newInstance(java.lang.Object arg0) {
				java.lang.Object c = new java.lang.Object(newInstance_mid0.CallObject(this, arg0));
				return c;
			}

			public java.lang.String getType() {
				java.lang.String c = new java.lang.String(getType_mid1.CallObject(this));
				return c;
			}

			public java.lang.String getClassName() {
				java.lang.String c = new java.lang.String(getClassName_mid2.CallObject(this));
				return c;
			}

			public java.lang.String getAlgorithm() {
				java.lang.String c = new java.lang.String(getAlgorithm_mid3.CallObject(this));
				return c;
			}

			public java.lang.String getAttribute(java.lang.String arg0) {
				java.lang.String c = new java.lang.String(getAttribute_mid4.CallObject(this, arg0));
				return c;
			}

			/// <summary>
			/// Provider is abstract, so the returned reference is wrapped in the concrete
			/// ProviderJNIImpl instead.
			/// </summary>
			public java.security.Provider getProvider() {
				java.security.Provider c = new java.security.ProviderJNIImpl(getProvider_mid5.CallObject(this));
				return c;
			}

			/// <summary>
			/// The "Z" descriptor returns a JVM boolean, read through CallBoolean as a C# bool.
			/// </summary>
			public virtual bool supportsParameter(java.lang.Object arg0) {
				bool c = supportsParameter_mid6.CallBoolean(this, arg0);
				return c;
			}

			public override java.lang.String toString() {
				java.lang.String c = new java.lang.String(toString_mid7.CallObject(this));
				return c;
			}
		}
	}
}
