/*
 * Wraps a Java object that implements javax.tools.JavaFileObject so C# code can call its members
 * through JNI. The static constructor resolves the interface class and thirteen method handles
 * once, before any member of the type runs. Each instance method then passes the wrapper itself as
 * receiver to its stored handle, forwards its arguments, and converts the result into the C# type
 * of the declared return. Object results are wrapped anew on every call and nothing is cached, so
 * the only state is the static handles and whatever the base constructor keeps.
 */
using System;
using Caffeine.Jni;
using CJ = Caffeine.Jni;

namespace javax.tools {
public sealed class JavaFileObjectJNIImpl : java.lang.Object, JavaFileObject, FileObject {
/// <summary>
/// Every handle is looked up on the interface, not on a concrete class, so one wrapper serves any
/// Java object implementing JavaFileObject.
/// </summary>
private static readonly JClass clazz;
private static readonly JMethod getKind_mid0;
private static readonly JMethod getAccessLevel_mid1;
private static readonly JMethod getNestingKind_mid2;
private static readonly JMethod isNameCompatible_mid3;
private static readonly JMethod getName_mid4;
private static readonly JMethod delete_mid5;
private static readonly JMethod getLastModified_mid6;
private static readonly JMethod toUri_mid7;
private static readonly JMethod getCharContent_mid8;
private static readonly JMethod openInputStream_mid9;
private static readonly JMethod openOutputStream_mid10;
private static readonly JMethod openReader_mid11;
private static readonly JMethod openWriter_mid12;
/// <summary>
/// Each descriptor must match the Java signature exactly: "(Z)Ljava/io/Reader;" picks openReader
/// with one boolean parameter returning a Reader. An exception thrown here surfaces as
/// TypeInitializationException on first use of the type.
/// </summary>
static JavaFileObjectJNIImpl() {
clazz = JClass.ForName("javax/tools/JavaFileObject");
getKind_mid0 = clazz.GetMethod("getKind", "()Ljavax/tools/JavaFileObject$Kind;");
getAccessLevel_mid1 = clazz.GetMethod("getAccessLevel", "()Ljavax/lang/model/element/Modifier;");
getNestingKind_mid2 = clazz.GetMethod("getNestingKind", "()Ljavax/lang/model/element/NestingKind;");
isNameCompatible_mid3 = clazz.GetMethod("isNameCompatible", "(Ljava/lang/String;Ljavax/tools/JavaFileObject$Kind;)Z");
getName_mid4 = clazz.GetMethod("getName", "()Ljava/lang/String;");
delete_mid5 = clazz.GetMethod("delete", "()Z");
getLastModified_mid6 = clazz.GetMethod("getLastModified", "()J");
toUri_mid7 = clazz.GetMethod("toUri", "()Ljava/net/URI;");
getCharContent_mid8 = clazz.GetMethod("getCharContent", "(Z)Ljava/lang/CharSequence;");
openInputStream_mid9 = clazz.GetMethod("openInputStream", "()Ljava/io/InputStream;");
openOutputStream_mid10 = clazz.GetMethod("openOutputStream", "()Ljava/io/OutputStream;");
openReader_mid11 = clazz.GetMethod("openReader", "(Z)Ljava/io/Reader;");
openWriter_mid12 = clazz.GetMethod("openWriter", "()Ljava/io/Writer;");
}
/// <summary>
/// Wraps an existing Java reference; no Java object is created.
/// </summary>
public JavaFileObjectJNIImpl(JObject other) : base(other) {}
public static JClass JClass {
get {
return clazz;
}
}
public JavaFileObject_Kind getKind() {
JavaFileObject_Kind result = new JavaFileObject_Kind(getKind_mid0.CallObject(this));
return result;
}
public javax.lang.model.element.Modifier getAccessLevel() {
javax.lang.model.element.Modifier result = new javax.lang.model.element.Modifier(getAccessLevel_mid1.CallObject(this));
return result;
}
public javax.lang.model.element.NestingKind getNestingKind() {
javax.lang.model.element.NestingKind result = new javax.lang.model.element.NestingKind(getNestingKind_mid2.CallObject(this));
return result;
}
public bool isNameCompatible(java.lang.String arg0, JavaFileObject_Kind arg1) {
bool result = isNameCompatible_mid3.CallBoolean(this, arg0, arg1);
return result;
}
public java.lang.String getName() {
java.lang.String result = new java.lang.String(getName_mid4.CallObject(this));
return result;
}
public bool delete() {
bool result = delete_mid5.CallBoolean(this);
return result;
}
/// <summary>
/// The "()J" descriptor yields a Java long, which CallLong returns unchanged as the 64-bit C# long.
/// </summary>
public long getLastModified() {
long result = getLastModified_mid6.CallLong(this);
return result;
}
public java.net.URI toUri() {
java.net.URI result = new java.net.URI(toUri_mid7.CallObject(this));
return result;
}
/// <summary>
/// The boolean fills the single Z parameter, and the interface-typed result is wrapped in
/// CharSequenceJNIImpl.
/// </summary>
public java.lang.CharSequence getCharContent(bool arg0) {
java.lang.CharSequenceJNIImpl result = new java.lang.CharSequenceJNIImpl(getCharContent_mid8.CallObject(this, arg0));
return result;
}
/// <summary>
/// Stream, reader and writer results are wrapped in the JNIImpl counterpart of the declared return
/// type, unlike the String and URI results above.
/// </summary>
public java.io.InputStream openInputStream() {
java.io.InputStreamJNIImpl result = new java.io.InputStreamJNIImpl(openInputStream_mid9.CallObject(this));
return result;
}
public java.io.OutputStream openOutputStream() {
java.io.OutputStreamJNIImpl result = new java.io.OutputStreamJNIImpl(openOutputStream_mid10.CallObject(this));
return result;
}
public java.io.Reader openReader(bool arg0) {
java.io.ReaderJNIImpl result = new java.io.ReaderJNIImpl(openReader_mid11.CallObject(this, arg0));
return result;
}
public java.io.Writer openWriter() {
java.io.WriterJNIImpl result = new java.io.WriterJNIImpl(openWriter_mid12.CallObject(this));
return result;
}
}
}
