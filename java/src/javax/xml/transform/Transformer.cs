using System;
using Caffeine.Jni;

namespace javax.xml.transform
{
    /// <summary>
    /// Abstract managed face of the Java Transformer. Only reset is forwarded at this level; every
    /// other call is left to subclasses.
    /// </summary>
    public abstract class Transformer : java.lang.Object
    {
        private static readonly JClass clazz;

        /// <summary>
        /// transform_mid0 and most of the handles below are resolved but never read in this type;
        /// the subclass uses its own copies.
        /// </summary>
        private static readonly JMethod transform_mid0;
        private static readonly JMethod reset_mid1;

		private static readonly JMethod getParameter_mid2;
		private static readonly JMethod getOutputProperties_mid3;
		private static readonly JMethod setOutputProperties_mid4;
		private static readonly JMethod setOutputProperty_mid5;
		private static readonly JMethod setParameter_mid6;
		private static readonly JMethod getErrorListener_mid7;
		private static readonly JMethod getURIResolver_mid8;
		private static readonly JMethod setErrorListener_mid9;
		private static readonly JMethod setURIResolver_mid10;
		private static readonly JMethod clearParameters_mid11;
		private static readonly JMethod getOutputProperty_mid12;

		/// Creates a new instance of subclass of Transformer.
		protected Transformer(JConstructor ctr, params Object[] args) : base(ctr, args){}

/// Copy constructor. Calls the copy constructor of the base type.
public Transformer(JObject other) : base(other){}

        /// The Java type the class represents.
        public static JClass JClass {
            get { return clazz; }
        }

		/// Calls the Java method.
		public virtual void reset() {
				// Because reset is virtual and forwards through the base handle, the JNI subclass
				// inherits this call unchanged.
				reset_mid1.CallVoid(this);
		}

		/// Calls the Java method.
		public abstract void transform(Source arg0, Result arg1); // (Ljavax/xml/transform/Source;Ljavax/xml/transform/Result;)V

		/// Calls the Java method.
		public abstract java.lang.Object getParameter(java.lang.String arg0); // (Ljava/lang/String;)Ljava/lang/Object;

		/// Calls the Java method.
		public abstract java.util.Properties getOutputProperties(); // ()Ljava/util/Properties;

		/// Calls the Java method.
		public abstract void setOutputProperties(java.util.Properties arg0); // (Ljava/util/Properties;)V

		/// Calls the Java method.
		public abstract void setOutputProperty(java.lang.String arg0, java.lang.String arg1); // (Ljava/lang/String;Ljava/lang/String;)V

		/// Calls the Java method.
		public abstract void setParameter(java.lang.String arg0, java.lang.Object arg1); // (Ljava/lang/String;Ljava/lang/Object;)V

		/// Calls the Java method.
		public abstract ErrorListener getErrorListener(); // ()Ljavax/xml/transform/ErrorListener;
		/// Calls the Java method.
		public abstract URIResolver getURIResolver(); // ()Ljavax/xml/transform/URIResolver;

		/// Calls the Java method.
		public abstract void setErrorListener(ErrorListener arg0); // (Ljavax/xml/transform/ErrorListener;)V
		/// Calls the Java method.
		public abstract void setURIResolver(URIResolver arg0); // (Ljavax/xml/transform/URIResolver;)V

		/// Calls the Java method.
		public abstract void clearParameters(); // ()V

		/// Calls the Java method.
		public abstract java.lang.String getOutputProperty(java.lang.String arg0); // (Ljava/lang/String;)Ljava/lang/String;

		
		/// <summary>
		/// Handle lookups run once per process; a signature that does not match the Java
		/// declaration makes this type unusable.
		/// </summary>
		static Transformer() {
			clazz = JClass.ForName("javax/xml/transform/Transformer");
		
		

			transform_mid0 = clazz.GetMethod("transform", "(Ljavax/xml/transform/Source;Ljavax/xml/transform/Result;)V");
			reset_mid1 = clazz.GetMethod("reset", "()V");
			getParameter_mid2 = clazz.GetMethod("getParameter", "(Ljava/lang/String;)Ljava/lang/Object;");
			getOutputProperties_mid3 = clazz.GetMethod("getOutputProperties", "()Ljava/util/Properties;");
			setOutputProperties_mid4 = clazz.GetMethod("setOutputProperties", "(Ljava/util/Properties;)V");
			setOutputProperty_mid5 = clazz.GetMethod("setOutputProperty", "(Ljava/lang/String;Ljava/lang/String;)V");
			setParameter_mid6 = clazz.GetMethod("setParameter", "(Ljava/lang/String;Ljava/lang/Object;)V");
			getErrorListener_mid7 = clazz.GetMethod("getErrorListener", "()Ljavax/xml/transform/ErrorListener;");
			getURIResolver_mid8 = clazz.GetMethod("getURIResolver", "()Ljavax/xml/transform/URIResolver;");
			setErrorListener_mid9 = clazz.GetMethod("setErrorListener", "(Ljavax/xml/transform/ErrorListener;)V");
			setURIResolver_mid10 = clazz.GetMethod("setURIResolver", "(Ljavax/xml/transform/URIResolver;)V");
			clearParameters_mid11 = clazz.GetMethod("clearParameters", "()V");
			getOutputProperty_mid12 = clazz.GetMethod("getOutputProperty", "(Ljava/lang/String;)Ljava/lang/String;");
		

		}
    }
}
