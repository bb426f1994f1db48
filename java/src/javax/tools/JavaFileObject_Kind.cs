/*
 * Wraps Java's JavaFileObject.Kind enum, resolving the nested class and its static values and
 * valueOf methods once at type initialization.
 */
using System;
using Caffeine.Jni;
using CJ = Caffeine.Jni;

namespace javax.tools {
public sealed class JavaFileObject_Kind : java.lang.Enum {
private static readonly JClass clazz;
private static readonly JMethod values_mid0;
private static readonly JMethod valueOf_mid1;
static JavaFileObject_Kind() {
clazz = JClass.ForName("javax/tools/JavaFileObject$Kind");
values_mid0 = clazz.GetStaticMethod("values", "()[Ljavax/tools/JavaFileObject$Kind;");
valueOf_mid1 = clazz.GetStaticMethod("valueOf", "(Ljava/lang/String;)Ljavax/tools/JavaFileObject$Kind;");
}
/// <summary>
/// Forwards a constructor handle and its arguments to the base class; the public overload wraps an
/// existing reference instead.
/// </summary>
protected JavaFileObject_Kind(JConstructor ctr, params object[] args) : base(ctr, args) {}
public JavaFileObject_Kind(JObject other) : base(other) {}
public static JClass JClass {
get {
return clazz;
}
}
public static JavaFileObject_Kind[] values() {
// Static Java methods have no receiver, so null stands in for it; the returned array handle is
// unpacked through JObjectArray.
JObjectArray result = new JObjectArray(values_mid0.CallObject(null));
return ((JavaFileObject_Kind[])result.Elements);
}
public static JavaFileObject_Kind valueOf(java.lang.String arg0) {
JavaFileObject_Kind result = new JavaFileObject_Kind(valueOf_mid1.CallObject(null, arg0));
return result;
}
}
}
