/*
 * Wraps an existing Java java.util.prefs.NodeChangeListener reference so C# code can call it
 * through the NodeChangeListener interface. Its only constructor adopts a reference, and
 * childAdded and childRemoved each pass the event straight to the matching Java method, using IDs
 * resolved once on the interface class.
 */
using Caffeine.Jni;

namespace java.util.prefs
{
  public sealed class NodeChangeListenerJNIImpl : java.lang.Object, NodeChangeListener, EventListener
  {
    private static readonly JClass clazz;
    private static readonly JMethod childAdded_mid0;
    private static readonly JMethod childRemoved_mid1;
    static NodeChangeListenerJNIImpl()
    {
      clazz = JClass.ForName("java/util/prefs/NodeChangeListener");
      childAdded_mid0 = clazz.GetMethod("childAdded", "(Ljava/util/prefs/NodeChangeEvent;)V");
      childRemoved_mid1 = clazz.GetMethod("childRemoved", "(Ljava/util/prefs/NodeChangeEvent;)V");
    }
    public NodeChangeListenerJNIImpl(JObject other) : base(other) { }
    public static JClass JClass { get { return clazz; } }
    public void childAdded(NodeChangeEvent arg0)
    {
      childAdded_mid0.CallVoid(this, arg0);
    }
    public void childRemoved(NodeChangeEvent arg0)
    {
      childRemoved_mid1.CallVoid(this, arg0);
    }
  }
}
