/*
 * Drives a Java org.w3c.dom.ls.LSSerializer from C# over JNI. The static constructor looks up the
 * interface and its eight method handles once. Each public method then calls its handle on the
 * wrapped Java object, passing C# wrapper arguments straight through and wrapping object results,
 * such as the configuration, in their C# counterparts. A filter set through setFilter is state on
 * the Java serializer and applies to its later write, writeToString and writeToURI calls.
 */
using System;
using Caffeine.Jni;
namespace org.w3c.dom.ls{
public sealed class LSSerializerJNIImpl:java.lang.Object,LSSerializer{
public static Caffeine.Jni.JClass JClass{
get{return clazz;}
}public LSSerializerJNIImpl(Caffeine.Jni.JObject other):base(other){}
private static readonly Caffeine.Jni.JClass clazz;
private static readonly Caffeine.Jni.JMethod write_mid0;
private static readonly Caffeine.Jni.JMethod getFilter_mid1;
private static readonly Caffeine.Jni.JMethod setFilter_mid2;
private static readonly Caffeine.Jni.JMethod getDomConfig_mid3;
private static readonly Caffeine.Jni.JMethod writeToString_mid4;
private static readonly Caffeine.Jni.JMethod getNewLine_mid5;
private static readonly Caffeine.Jni.JMethod setNewLine_mid6;
private static readonly Caffeine.Jni.JMethod writeToURI_mid7;
/// <summary>
/// Runs once before first use; the Z-returning descriptors are why write and writeToURI report
/// their outcome as a bool.
/// </summary>
static LSSerializerJNIImpl(){
clazz=Caffeine.Jni.JClass.ForName("org/w3c/dom/ls/LSSerializer");
write_mid0=clazz.GetMethod("write","(Lorg/w3c/dom/Node;Lorg/w3c/dom/ls/LSOutput;)Z");
getFilter_mid1=clazz.GetMethod("getFilter","()Lorg/w3c/dom/ls/LSSerializerFilter;");
setFilter_mid2=clazz.GetMethod("setFilter","(Lorg/w3c/dom/ls/LSSerializerFilter;)V");
getDomConfig_mid3=clazz.GetMethod("getDomConfig","()Lorg/w3c/dom/DOMConfiguration;");
writeToString_mid4=clazz.GetMethod("writeToString","(Lorg/w3c/dom/Node;)Ljava/lang/String;");
getNewLine_mid5=clazz.GetMethod("getNewLine","()Ljava/lang/String;");
setNewLine_mid6=clazz.GetMethod("setNewLine","(Ljava/lang/String;)V");
writeToURI_mid7=clazz.GetMethod("writeToURI","(Lorg/w3c/dom/Node;Ljava/lang/String;)Z");
}
/// <summary>
/// Per DOM Load and Save, output goes to the destination that the LSOutput arg1 describes, and
/// false means the node was not serialized.
/// </summary>
public bool write(org.w3c.dom.Node arg0,LSOutput arg1){
return write_mid0.CallBoolean(this,arg0,arg1);
}
public LSSerializerFilter getFilter(){
// The returned filter is wrapped in a new LSSerializerFilterJNIImpl; null is returned when Java
// returns no filter.
Caffeine.Jni.JObject filter=getFilter_mid1.CallObject(this);
return filter==null?null:new LSSerializerFilterJNIImpl(filter);
}
public void setFilter(LSSerializerFilter arg0){
setFilter_mid2.CallVoid(this,arg0);
}
public org.w3c.dom.DOMConfiguration getDomConfig(){
return new org.w3c.dom.DOMConfigurationJNIImpl(getDomConfig_mid3.CallObject(this));
}
/// <summary>
/// Returns the serialized text of arg0 wrapped in java.lang.String instead of writing it to a
/// destination.
/// </summary>
public java.lang.String writeToString(org.w3c.dom.Node arg0){
return new java.lang.String(writeToString_mid4.CallObject(this,arg0));
}
public java.lang.String getNewLine(){
return new java.lang.String(getNewLine_mid5.CallObject(this));
}
public void setNewLine(java.lang.String arg0){
setNewLine_mid6.CallVoid(this,(object)arg0);
}
public bool writeToURI(org.w3c.dom.Node arg0,java.lang.String arg1){
return writeToURI_mid7.CallBoolean(this,arg0,(object)arg1);
}
}}
