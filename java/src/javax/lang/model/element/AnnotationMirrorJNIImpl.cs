/*
 * Wraps an existing Java object that implements javax.lang.model.element.AnnotationMirror and
 * looks up its two getters once. The annotation type is returned as a DeclaredTypeJNIImpl and the
 * map of element values as a MapJNIImpl.
 */
using System;
using Caffeine.Jni;
namespace javax.lang.model.element
{
    public sealed class AnnotationMirrorJNIImpl : java.lang.Object, AnnotationMirror
    {
        static AnnotationMirrorJNIImpl() {
			clazz = JClass.ForName("javax/lang/model/element/AnnotationMirror");
			getAnnotationType_mid0 = clazz.GetMethod("getAnnotationType", "()Ljavax/lang/model/type/DeclaredType;");
			getElementValues_mid1 = clazz.GetMethod("getElementValues", "()Ljava/util/Map;");
		}
		
		public AnnotationMirrorJNIImpl (Caffeine.Jni.JObject other) : base(other) {}
		
		static JClass clazz;
		public static JClass JClass {get {return clazz;}}

		static JMethod getAnnotationType_mid0;
		public javax.lang.model.type.DeclaredType getAnnotationType ()
		{
			// The concrete wrapper is returned through the DeclaredType return type.
			javax.lang.model.type.DeclaredTypeJNIImpl __return = new javax.lang.model.type.DeclaredTypeJNIImpl (
					getAnnotationType_mid0.CallObject ((Caffeine.Jni.JObject)this));
			return __return;
		}

		static JMethod getElementValues_mid1;
		public java.util.Map getElementValues ()
		{
			java.util.MapJNIImpl __return = new java.util.MapJNIImpl (
					getElementValues_mid1.CallObject ((Caffeine.Jni.JObject)this));
			return __return;
		}

    }
}
