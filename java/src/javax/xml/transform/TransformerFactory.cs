/*
 * Exposes the Java TransformerFactory to C# through JNI handles that the static constructor
 * resolves once, the first time the type is touched. The two static newInstance overloads call the
 * Java static factory method with no receiver. Each wraps the returned Java reference in
 * TransformerFactoryJNIImpl, so callers always get that concrete subclass. Every abstract instance
 * member is left for that subclass to implement with its own handles, and this class declares no
 * instance fields of its own.
 */
using System;
using Caffeine.Jni;

namespace javax.xml.transform
{
    public abstract class TransformerFactory : java.lang.Object
    {
        /// <summary>
        /// Class handle for the Java type, shared by every instance, filled once by the static
        /// constructor and read through the JClass property.
        /// </summary>
        private static readonly JClass clazz;

        /// <summary>
        /// Handles for the two newInstance overloads, which differ only in their signature strings:
        /// mid0 takes a class name string and a ClassLoader, and mid1 takes nothing.
        /// </summary>
        private static readonly JMethod newInstance_mid0;
        private static readonly JMethod newInstance_mid1;

		/// <summary>
		/// Instance method handles resolved alongside the static ones; the subclass resolves its
		/// own set under the same numbered names.
		/// </summary>
		private static readonly JMethod getAttribute_mid2;
		private static readonly JMethod setFeature_mid3;
		private static readonly JMethod setAttribute_mid4;
		private static readonly JMethod getFeature_mid5;
		private static readonly JMethod getAssociatedStylesheet_mid6;
		private static readonly JMethod newTemplates_mid7;
		private static readonly JMethod newTransformer_mid8;
		private static readonly JMethod newTransformer_mid9;
		private static readonly JMethod getErrorListener_mid10;
		private static readonly JMethod getURIResolver_mid11;
		private static readonly JMethod setErrorListener_mid12;
		private static readonly JMethod setURIResolver_mid13;

		/// Creates a new instance of subclass of TransformerFactory.
		protected TransformerFactory(JConstructor ctr, params Object[] args) : base(ctr, args){}

/// Copy constructor. Calls the copy constructor of the base type.
public TransformerFactory(JObject other) : base(other){}

        /// The Java type the class represents.
        public static JClass JClass {
            get { return clazz; }
        }

		/// Calls the Java static method.
		public static TransformerFactory newInstance(java.lang.String arg0, java.lang.ClassLoader arg1) {
			// Passing null as the target is how a static Java method is invoked, since there is no
			// receiver. The returned reference is wrapped in the sealed JNI implementation class
			// because this abstract type cannot be constructed directly.
			TransformerFactoryJNIImpl result = new TransformerFactoryJNIImpl(
				newInstance_mid0.CallObject(null, arg0, arg1));
			return result;
		}

		/// Calls the Java static method.
		public static TransformerFactory newInstance() {
			// Same null-receiver static call and wrapping as the overload above, using the
			// no-argument signature.
			TransformerFactoryJNIImpl result = new TransformerFactoryJNIImpl(
				newInstance_mid1.CallObject(null));
			return result;
		}

		/// Calls the Java method.
		public abstract java.lang.Object getAttribute(java.lang.String arg0); // (Ljava/lang/String;)Ljava/lang/Object;

		/// Calls the Java method.
		public abstract void setFeature(java.lang.String arg0, bool arg1); // (Ljava/lang/String;Z)V

		/// Calls the Java method.
		public abstract void setAttribute(java.lang.String arg0, java.lang.Object arg1); // (Ljava/lang/String;Ljava/lang/Object;)V

		/// Calls the Java method.
		public abstract bool getFeature(java.lang.String arg0); // (Ljava/lang/String;)Z
		/// Calls the Java method.
		public abstract Source getAssociatedStylesheet(
                        Source arg0, 
                        java.lang.String arg1, 
                        java.lang.String arg2, 
                        java.lang.String arg3); // (Ljavax/xml/transform/Source;Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)Ljavax/xml/transform/Source;

		/// Calls the Java method.
		public abstract Templates newTemplates(Source arg0); // (Ljavax/xml/transform/Source;)Ljavax/xml/transform/Templates;

		/// Calls the Java method.
		public abstract Transformer newTransformer(Source arg0); // (Ljavax/xml/transform/Source;)Ljavax/xml/transform/Transformer;

		/// Calls the Java method.
		public abstract Transformer newTransformer(); // ()Ljavax/xml/transform/Transformer;

		/// Calls the Java method.
		public abstract ErrorListener getErrorListener(); // ()Ljavax/xml/transform/ErrorListener;
		/// Calls the Java method.
		public abstract URIResolver getURIResolver(); // ()Ljavax/xml/transform/URIResolver;

		/// Calls the Java method.
		public abstract void setErrorListener(ErrorListener arg0); // (Ljavax/xml/transform/ErrorListener;)V
		/// Calls the Java method.
		public abstract void setURIResolver(URIResolver arg0); // (Ljavax/xml/transform/URIResolver;)V

		
		/// <summary>
		/// The C# runtime runs this once, before the first static member is read or the first
		/// instance is created, so the newInstance handles are set before either static method
		/// runs. If a lookup here throws, later use of the type fails with
		/// TypeInitializationException.
		/// </summary>
		static TransformerFactory() {
			// JNI class names separate package parts with slashes rather than dots.
			clazz = JClass.ForName("javax/xml/transform/TransformerFactory");
		
			// GetStaticMethod is used instead of GetMethod because newInstance is static on the
			// Java side. The descriptor lists the parameter types in parentheses, followed by the
			// return type.
			newInstance_mid0 = clazz.GetStaticMethod("newInstance", "(Ljava/lang/String;Ljava/lang/ClassLoader;)Ljavax/xml/transform/TransformerFactory;");
		
			newInstance_mid1 = clazz.GetStaticMethod("newInstance", "()Ljavax/xml/transform/TransformerFactory;");
		

			getAttribute_mid2 = clazz.GetMethod("getAttribute", "(Ljava/lang/String;)Ljava/lang/Object;");
			setFeature_mid3 = clazz.GetMethod("setFeature", "(Ljava/lang/String;Z)V");
			setAttribute_mid4 = clazz.GetMethod("setAttribute", "(Ljava/lang/String;Ljava/lang/Object;)V");
			getFeature_mid5 = clazz.GetMethod("getFeature", "(Ljava/lang/String;)Z");
			getAssociatedStylesheet_mid6 = clazz.GetMethod("getAssociatedStylesheet", "(Ljavax/xml/transform/Source;Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)Ljavax/xml/transform/Source;");
			newTemplates_mid7 = clazz.GetMethod("newTemplates", "(Ljavax/xml/transform/Source;)Ljavax/xml/transform/Templates;");
			newTransformer_mid8 = clazz.GetMethod("newTransformer", "(Ljavax/xml/transform/Source;)Ljavax/xml/transform/Transformer;");
			newTransformer_mid9 = clazz.GetMethod("newTransformer", "()Ljavax/xml/transform/Transformer;");
			getErrorListener_mid10 = clazz.GetMethod("getErrorListener", "()Ljavax/xml/transform/ErrorListener;");
			getURIResolver_mid11 = clazz.GetMethod("getURIResolver", "()Ljavax/xml/transform/URIResolver;");
			setErrorListener_mid12 = clazz.GetMethod("setErrorListener", "(Ljavax/xml/transform/ErrorListener;)V");
			setURIResolver_mid13 = clazz.GetMethod("setURIResolver", "(Ljavax/xml/transform/URIResolver;)V");
		

		}
    }
}
