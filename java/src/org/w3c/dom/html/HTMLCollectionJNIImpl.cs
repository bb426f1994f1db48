using System;
using Caffeine.Jni;
using org.w3c.dom;
namespace org.w3c.dom.html {
/// <summary>
///  An <code> HTMLCollection </code> is a list of nodes.
/// </summary>
public sealed class HTMLCollectionJNIImpl : java.lang.Object, HTMLCollection
{
  private static readonly JClass clazz;
  private static readonly JMethod getLength_mid0;
  private static readonly JMethod item_mid1;
  private static readonly JMethod namedItem_mid2;
  static HTMLCollectionJNIImpl()
  {
    // The class and method handles are looked up once per process, when the type is first used; a
    // wrong class name or signature fails here, so none of the methods can then be called.
    clazz = JClass.ForName("org/w3c/dom/html/HTMLCollection");
    getLength_mid0 = clazz.GetMethod("getLength", "()I");
    // Signatures are JNI descriptors: "(I)" takes one Java int and "Lorg/w3c/dom/Node;" returns a
    // Node reference; they must match the Java interface exactly or the lookup fails.
    item_mid1 = clazz.GetMethod("item", "(I)Lorg/w3c/dom/Node;");
    namedItem_mid2 = clazz.GetMethod("namedItem", "(Ljava/lang/String;)Lorg/w3c/dom/Node;");
  }
  public HTMLCollectionJNIImpl(JObject other) : base(other)
  { }
  public new static JClass JClass => clazz;
  /// <summary>
  ///  This attribute specifies the length or size of the list. The range of valid
  /// child node indices is 0 to <code> length-1 </code> inclusive.
  /// </summary>
  public int getLength()
  {
    var value = getLength_mid0.CallInt(this, new object[0]);
    return value;
  }
  /// <summary>
  ///  This method retrieves a node specified by ordinal index. Nodes are numbered
  /// in tree order (depth-first traversal order).
  /// </summary>
  /// <param name="arg0">
  ///  The index of the node to be fetched. The index origin is 0.
  /// </param>
  public Node item(int arg0)
  {
    // The returned reference is wrapped as it comes back, so an index outside 0 to length-1 yields
    // whatever the Java side returns, not a .NET exception raised here.
    var value = new NodeJNIImpl(item_mid1.CallObject(this, new object[] { arg0 }));
    return value;
  }
  /// <summary>
  ///  This method retrieves a <code> Node </code> using a name. It first searches
  /// for a <code> Node </code> with a matching <code> id </code> attribute. If it
  /// doesn't find one, it then searches for a <code> Node </code> with a matching
  /// <code> name </code> attribute, but only on those elements that are allowed a
  /// <code> name </code> attribute.
  /// </summary>
  /// <param name="arg0">
  ///  The <code> name </code> or <code> id </code> of a node to retrieve.
  /// </param>
  public Node namedItem(java.lang.String arg0)
  {
    // Both lookups, by id and then by name, happen on the Java side in one call.
    var value = new NodeJNIImpl(namedItem_mid2.CallObject(this, new object[] { arg0 }));
    return value;
  }
}
}
