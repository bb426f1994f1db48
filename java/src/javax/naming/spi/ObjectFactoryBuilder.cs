/*
 * Presents a Java ObjectFactoryBuilder through the .NET interface of that name. The static
 * constructor resolves the class and its createObjectFactory method, and the one instance method
 * calls that method on the wrapped reference.
 */
using System;


#pragma warning disable 1591

namespace javax.naming.spi
{
	public sealed class ObjectFactoryBuilderJNIImpl : global::java.lang.Object, global::javax.naming.spi.ObjectFactoryBuilder
	{
		private static readonly global::Caffeine.Jni.JClass clazz;
		private static readonly global::Caffeine.Jni.JMethod createObjectFactory_mid0;

		static ObjectFactoryBuilderJNIImpl()
		{
			clazz = global::Caffeine.Jni.JClass.ForName ("javax/naming/spi/ObjectFactoryBuilder");
			createObjectFactory_mid0 = clazz.GetMethod ("createObjectFactory", "(Ljava/lang/Object;Ljava/util/Hashtable;)Ljavax/naming/spi/ObjectFactory;");
		}
		
		public ObjectFactoryBuilderJNIImpl (global::Caffeine.Jni.JObject other) : base (other) {}

		public static global::Caffeine.Jni.JClass JClass {
			get { return clazz; }
		}
		
		public global::javax.naming.spi.ObjectFactory createObjectFactory (global::java.lang.Object @arg0, global::java.util.Hashtable @arg1)
		{
			// The object and Hashtable arguments pass straight to Java, and the factory it returns
			// is wrapped in ObjectFactoryJNIImpl.
			return new global::javax.naming.spi.ObjectFactoryJNIImpl (createObjectFactory_mid0.CallObject (this, new object[] { @arg0, @arg1 }));
		}

	} /* class ObjectFactoryBuilder */
}

#pragma warning restore 1591
