/*
 * Gives C# code a proxy for a Java object that implements javax.lang.model.util.Elements, reached
 * through JNI. The static constructor resolves the interface and fourteen method handles once,
 * before first use. Each public method invokes its handle on the wrapped Java object and passes
 * the C# proxy arguments straight through. Boolean results come back as C# bools, and object
 * results are wrapped in java.lang.String or in the JNIImpl proxy for the matching interface. The
 * only public constructor adopts an existing JObject, so instances wrap Java objects obtained
 * elsewhere and never create new ones.
 */
using System;
using Caffeine.Jni;
namespace javax
{
	namespace lang.model.util {
		public sealed class ElementsJNIImpl: java.lang.Object, Elements {
			private static readonly JClass clazz;
			private static readonly JMethod getName_mid0;
			private static readonly JMethod overrides_mid1;
			private static readonly JMethod printElements_mid2;
			private static readonly JMethod getAllAnnotationMirrors_mid3;
			private static readonly JMethod getAllMembers_mid4;
			private static readonly JMethod getBinaryName_mid5;
			private static readonly JMethod getConstantExpression_mid6;
			private static readonly JMethod getDocComment_mid7;
			private static readonly JMethod getElementValuesWithDefaults_mid8;
			private static readonly JMethod getPackageElement_mid9;
			private static readonly JMethod getPackageOf_mid10;
			private static readonly JMethod getTypeElement_mid11;
			private static readonly JMethod hides_mid12;
			private static readonly JMethod isDeprecated_mid13;

			static ElementsJNIImpl() {
				// The class handle is the interface itself, so the method handles below are
				// interface methods and dispatch to whatever Java class the wrapped object
				// actually has.
				clazz = JClass.ForName("javax/lang/model/util/Elements");
				getName_mid0 = clazz.GetMethod("getName", "(Ljava/lang/CharSequence;)Ljavax/lang/model/element/Name;");
				overrides_mid1 = clazz.GetMethod("overrides", "(Ljavax/lang/model/element/ExecutableElement;Ljavax/lang/model/element/ExecutableElement;Ljavax/lang/model/element/TypeElement;)Z");
				// The [L...; parameter in the descriptor is an array of Element, which matches the
				// C# Element[] argument, and the trailing V means the method returns nothing.
				printElements_mid2 = clazz.GetMethod("printElements", "(Ljava/io/Writer;[Ljavax/lang/model/element/Element;)V");
				getAllAnnotationMirrors_mid3 = clazz.GetMethod("getAllAnnotationMirrors", "(Ljavax/lang/model/element/Element;)Ljava/util/List;");
				getAllMembers_mid4 = clazz.GetMethod("getAllMembers", "(Ljavax/lang/model/element/TypeElement;)Ljava/util/List;");
				getBinaryName_mid5 = clazz.GetMethod("getBinaryName", "(Ljavax/lang/model/element/TypeElement;)Ljavax/lang/model/element/Name;");
				getConstantExpression_mid6 = clazz.GetMethod("getConstantExpression", "(Ljava/lang/Object;)Ljava/lang/String;");
				getDocComment_mid7 = clazz.GetMethod("getDocComment", "(Ljavax/lang/model/element/Element;)Ljava/lang/String;");
				getElementValuesWithDefaults_mid8 = clazz.GetMethod("getElementValuesWithDefaults", "(Ljavax/lang/model/element/AnnotationMirror;)Ljava/util/Map;");
				getPackageElement_mid9 = clazz.GetMethod("getPackageElement", "(Ljava/lang/CharSequence;)Ljavax/lang/model/element/PackageElement;");
				getPackageOf_mid10 = clazz.GetMethod("getPackageOf", "(Ljavax/lang/model/element/Element;)Ljavax/lang/model/element/PackageElement;");
				getTypeElement_mid11 = clazz.GetMethod("getTypeElement", "(Ljava/lang/CharSequence;)Ljavax/lang/model/element/TypeElement;");
				hides_mid12 = clazz.GetMethod("hides", "(Ljavax/lang/model/element/Element;Ljavax/lang/model/element/Element;)Z");
				isDeprecated_mid13 = clazz.GetMethod("isDeprecated", "(Ljavax/lang/model/element/Element;)Z");
			}
			/// <summary>
			/// The handles above are resolved against the Elements interface, so calls only make
			/// sense when the adopted JObject implements it.
			/// </summary>
			public ElementsJNIImpl(Caffeine.Jni.JObject other) : base(other) {}

		    public static JClass JClass { get { return clazz; } }

			public javax.lang.model.element.Name getName(java.lang.CharSequence arg0) {
				// Name is an interface on the C# side, so the returned handle goes into
				// NameJNIImpl; the methods below follow the same pattern with ListJNIImpl,
				// MapJNIImpl, PackageElementJNIImpl and TypeElementJNIImpl.
				javax.lang.model.element.Name return_ = new javax.lang.model.element.NameJNIImpl(getName_mid0.CallObject(this, arg0));
				return return_;
			}
			/// <summary>
			/// The three proxies are passed in the descriptor's parameter order, so swapping arg0
			/// and arg1 changes which method is tested as the overrider.
			/// </summary>
			public bool overrides(javax.lang.model.element.ExecutableElement arg0, javax.lang.model.element.ExecutableElement arg1, javax.lang.model.element.TypeElement arg2) {
				bool return_ = overrides_mid1.CallBoolean(this, arg0, arg1, arg2);
				return return_;
			}
			public void printElements(java.io.Writer arg0, javax.lang.model.element.Element[] arg1) {
				printElements_mid2.CallVoid(this, arg0, arg1);
			}
			public java.util.List getAllAnnotationMirrors(javax.lang.model.element.Element arg0) {
				java.util.List return_ = new java.util.ListJNIImpl(getAllAnnotationMirrors_mid3.CallObject(this, arg0));
				return return_;
			}
			public java.util.List getAllMembers(javax.lang.model.element.TypeElement arg0) {
				java.util.List return_ = new java.util.ListJNIImpl(getAllMembers_mid4.CallObject(this, arg0));
				return return_;
			}
			public javax.lang.model.element.Name getBinaryName(javax.lang.model.element.TypeElement arg0) {
				javax.lang.model.element.Name return_ = new javax.lang.model.element.NameJNIImpl(getBinaryName_mid5.CallObject(this, arg0));
				return return_;
			}
			public java.lang.String getConstantExpression(java.lang.Object arg0) {
				// String is a concrete proxy class, so the result is wrapped directly in
				// java.lang.String, as in getDocComment.
				java.lang.String return_ = new java.lang.String(getConstantExpression_mid6.CallObject(this, arg0));
				return return_;
			}
			public java.lang.String getDocComment(javax.lang.model.element.Element arg0) {
				java.lang.String return_ = new java.lang.String(getDocComment_mid7.CallObject(this, arg0));
				return return_;
			}
			public java.util.Map getElementValuesWithDefaults(javax.lang.model.element.AnnotationMirror arg0) {
				// The Java Map is returned through MapJNIImpl, and this method does no conversion
				// of individual entries.
				java.util.Map return_ = new java.util.MapJNIImpl(getElementValuesWithDefaults_mid8.CallObject(this, arg0));
				return return_;
			}
			public javax.lang.model.element.PackageElement getPackageElement(java.lang.CharSequence arg0) {
				javax.lang.model.element.PackageElement return_ = new javax.lang.model.element.PackageElementJNIImpl(getPackageElement_mid9.CallObject(this, arg0));
				return return_;
			}
			public javax.lang.model.element.PackageElement getPackageOf(javax.lang.model.element.Element arg0) {
				javax.lang.model.element.PackageElement return_ = new javax.lang.model.element.PackageElementJNIImpl(getPackageOf_mid10.CallObject(this, arg0));
				return return_;
			}
			public javax.lang.model.element.TypeElement getTypeElement(java.lang.CharSequence arg0) {
				javax.lang.model.element.TypeElement return_ = new javax.lang.model.element.TypeElementJNIImpl(getTypeElement_mid11.CallObject(this, arg0));
				return return_;
			}
			public bool hides(javax.lang.model.element.Element arg0, javax.lang.model.element.Element arg1) {
				// hides and isDeprecated read Java booleans with CallBoolean, so they need no
				// proxy wrapping.
				bool return_ = hides_mid12.CallBoolean(this, arg0, arg1);
				return return_;
			}
			public bool isDeprecated(javax.lang.model.element.Element arg0) {
				bool return_ = isDeprecated_mid13.CallBoolean(this, arg0);
				return return_;
			}
		}
	}
}
