/*
 * Concrete wrapper that forwards each TransformerFactory call to the wrapped Java object through
 * method handles resolved once in the static constructor. Each override passes the wrapper itself
 * as the Java receiver together with its arguments. It then either returns nothing, returns a bool
 * directly, or wraps the returned Java reference in a C# wrapper for the declared return type.
 * Instances are built by the copy constructor over an existing Java reference, as the base class's
 * newInstance methods do.
 */
using System;
using Caffeine.Jni;

namespace javax.xml.transform
{
    public sealed class TransformerFactoryJNIImpl : TransformerFactory
    {
        /// <summary>
        /// Resolved from the abstract Java TransformerFactory type rather than a concrete factory
        /// class, so one set of handles serves whatever Java implementation the wrapped object is.
        /// </summary>
        private static readonly JClass clazz;

        /// <summary>
        /// Numbered to match the base class fields; numbers 0 and 1 there are the static
        /// newInstance handles, which stay in the base class.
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


/// Copy constructor. Calls the copy constructor of the base type.
public TransformerFactoryJNIImpl(JObject other) : base(other){}

        /// <summary>
        /// Runs once before the first instance is created, so every override below finds its handle
        /// already set.
        /// </summary>
        static TransformerFactoryJNIImpl() {
            clazz = JClass.ForName("javax/xml/transform/TransformerFactory");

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

		/// Calls the Java method.
		public override java.lang.Object getAttribute(java.lang.String arg0) {
			// The reference comes back untyped, so it is wrapped as a plain java.lang.Object
			// whatever its Java class is.
			java.lang.Object result = new java.lang.Object(
				getAttribute_mid2.CallObject(this, arg0));
			return result;
		}

		/// Calls the Java method.
		public override void setFeature(java.lang.String arg0, bool arg1) {
				setFeature_mid3.CallVoid(this, arg0, arg1);
		}

		/// Calls the Java method.
		public override void setAttribute(java.lang.String arg0, java.lang.Object arg1) {
				setAttribute_mid4.CallVoid(this, arg0, arg1);
		}

		/// Calls the Java method.
		public override bool getFeature(java.lang.String arg0) {
			// The Java boolean, Z in the descriptor, comes back through CallBoolean as a C# bool
			// with no wrapper object.
			bool result = 
				getFeature_mid5.CallBoolean(this, arg0);
			return result;
		}

		/// Calls the Java method.
		public override Source getAssociatedStylesheet(Source arg0, java.lang.String arg1, java.lang.String arg2, java.lang.String arg3) {
			// The result is wrapped in SourceJNIImpl, the concrete wrapper for the declared Source
			// return type; the methods below follow the same pattern with their own wrapper
			// classes.
			SourceJNIImpl result = new SourceJNIImpl(
				getAssociatedStylesheet_mid6.CallObject(this, arg0, arg1, arg2, arg3));
			return result;
		}

		/// Calls the Java method.
		public override Templates newTemplates(Source arg0) {
			TemplatesJNIImpl result = new TemplatesJNIImpl(
				newTemplates_mid7.CallObject(this, arg0));
			return result;
		}

		/// Calls the Java method.
		public override Transformer newTransformer(Source arg0) {
			// Two overloads share the Java name newTransformer: mid8 takes a Source and mid9 takes
			// none. Both wrap the result in TransformerJNIImpl so its Transformer calls forward to
			// Java.
			TransformerJNIImpl result = new TransformerJNIImpl(
				newTransformer_mid8.CallObject(this, arg0));
			return result;
		}

		/// Calls the Java method.
		public override Transformer newTransformer() {
			TransformerJNIImpl result = new TransformerJNIImpl(
				newTransformer_mid9.CallObject(this));
			return result;
		}

		/// Calls the Java method.
		public override ErrorListener getErrorListener() {
			ErrorListenerJNIImpl result = new ErrorListenerJNIImpl(
				getErrorListener_mid10.CallObject(this));
			return result;
		}

		/// Calls the Java method.
		public override URIResolver getURIResolver() {
			URIResolverJNIImpl result = new URIResolverJNIImpl(
				getURIResolver_mid11.CallObject(this));
			return result;
		}

		/// Calls the Java method.
		public override void setErrorListener(ErrorListener arg0) {
				// Void setters go through CallVoid and return nothing; the argument wrapper is
				// handed to the Java call unchanged.
				setErrorListener_mid12.CallVoid(this, arg0);
		}

		/// Calls the Java method.
		public override void setURIResolver(URIResolver arg0) {
				setURIResolver_mid13.CallVoid(this, arg0);
		}

    }
}
