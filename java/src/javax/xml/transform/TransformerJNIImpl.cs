/*
 * Concrete wrapper that forwards each abstract Transformer member to the wrapped Java object
 * through handles looked up once, in the static constructor, on the Java Transformer type. Each
 * override passes the wrapper as receiver, then either returns nothing or wraps the returned Java
 * reference in the C# wrapper for the declared return type. It does not override reset, so that
 * call still goes through the base class's own handle. Instances are built by the copy
 * constructor, as TransformerFactoryJNIImpl.newTransformer does.
 */
using System;
using Caffeine.Jni;

namespace javax.xml.transform
{
    public sealed class TransformerJNIImpl : Transformer
    {
        private static readonly JClass clazz;

        /// <summary>
        /// Number 1 is absent because reset, handle mid1, is implemented in the base class and not
        /// overridden here.
        /// </summary>
        private static readonly JMethod transform_mid0;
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


/// Copy constructor. Calls the copy constructor of the base type.
public TransformerJNIImpl(JObject other) : base(other){}

        /// <summary>
        /// Handles are resolved from the abstract Java Transformer type, so the same handles reach
        /// whichever concrete Java transformer the wrapped object is.
        /// </summary>
        static TransformerJNIImpl() {
            clazz = JClass.ForName("javax/xml/transform/Transformer");

		transform_mid0 = clazz.GetMethod("transform", "(Ljavax/xml/transform/Source;Ljavax/xml/transform/Result;)V");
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

		/// Calls the Java method.
		public override void transform(Source arg0, Result arg1) {
				// Both argument wrappers are handed to Java unchanged, and nothing is returned, so
				// any output lands in the Result.
				transform_mid0.CallVoid(this, arg0, arg1);
		}

		/// Calls the Java method.
		public override java.lang.Object getParameter(java.lang.String arg0) {
			// Parameter values come back as an untyped Java reference and are wrapped as a plain
			// java.lang.Object.
			java.lang.Object result = new java.lang.Object(
				getParameter_mid2.CallObject(this, arg0));
			return result;
		}

		/// Calls the Java method.
		public override java.util.Properties getOutputProperties() {
			// The Properties wrapper is constructed directly, unlike the listener and resolver
			// results below, which need JNIImpl wrapper classes.
			java.util.Properties result = new java.util.Properties(
				getOutputProperties_mid3.CallObject(this));
			return result;
		}

		/// Calls the Java method.
		public override void setOutputProperties(java.util.Properties arg0) {
				setOutputProperties_mid4.CallVoid(this, arg0);
		}

		/// Calls the Java method.
		public override void setOutputProperty(java.lang.String arg0, java.lang.String arg1) {
				setOutputProperty_mid5.CallVoid(this, arg0, arg1);
		}

		/// Calls the Java method.
		public override void setParameter(java.lang.String arg0, java.lang.Object arg1) {
				setParameter_mid6.CallVoid(this, arg0, arg1);
		}

		/// Calls the Java method.
		public override ErrorListener getErrorListener() {
			ErrorListenerJNIImpl result = new ErrorListenerJNIImpl(
				getErrorListener_mid7.CallObject(this));
			return result;
		}

		/// Calls the Java method.
		public override URIResolver getURIResolver() {
			URIResolverJNIImpl result = new URIResolverJNIImpl(
				getURIResolver_mid8.CallObject(this));
			return result;
		}

		/// Calls the Java method.
		public override void setErrorListener(ErrorListener arg0) {
				setErrorListener_mid9.CallVoid(this, arg0);
		}

		/// Calls the Java method.
		public override void setURIResolver(URIResolver arg0) {
				setURIResolver_mid10.CallVoid(this, arg0);
		}

		/// Calls the Java method.
		public override void clearParameters() {
				// Clears the Java side's parameters; the C# wrapper keeps no parameter state of
				// its own.
				clearParameters_mid11.CallVoid(this);
		}

		/// Calls the Java method.
		public override java.lang.String getOutputProperty(java.lang.String arg0) {
			// The result is a java.lang.String wrapper over the Java string, not a System.String.
			java.lang.String result = new java.lang.String(
				getOutputProperty_mid12.CallObject(this, arg0));
			return result;
		}

    }
}
