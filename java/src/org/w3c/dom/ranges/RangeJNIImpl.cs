/*
 * Exposes a Java org.w3c.dom.ranges.Range object to C# through JNI. The static constructor sets
 * the four comparison codes, resolves the Range class and looks up one method ID per exposed
 * method. Each instance method passes this and its arguments to the matching ID through CallVoid,
 * CallInt, CallShort, CallBoolean or CallObject. Object results are wrapped by their declared
 * return type: NodeJNIImpl for nodes, DocumentFragmentJNIImpl for fragments, RangeJNIImpl for
 * cloned ranges and java.lang.String for text.
 */
using System;
using Caffeine.Jni;

namespace org.w3c.dom.ranges
{
	public sealed class RangeJNIImpl : java.lang.Object, Range
	{
		static readonly JClass clazz;
		/// <summary>
		/// These are the codes for the first argument of compareBoundaryPoints. They are static
		/// readonly rather than const, so they are set when the static constructor runs and cannot
		/// serve as case labels in a switch.
		/// </summary>
		public static readonly short START_TO_START;
		public static readonly short START_TO_END;
		public static readonly short END_TO_END;
		public static readonly short END_TO_START;
		static readonly JMethod toString_mid0;
		static readonly JMethod detach_mid1;
		static readonly JMethod getEndOffset_mid2;
		static readonly JMethod getStartOffset_mid3;
		static readonly JMethod insertNode_mid4;
		static readonly JMethod collapse_mid5;
		static readonly JMethod setEnd_mid6;
		static readonly JMethod setStart_mid7;
		static readonly JMethod cloneContents_mid8;
		static readonly JMethod cloneRange_mid9;
		static readonly JMethod compareBoundaryPoints_mid10;
		static readonly JMethod deleteContents_mid11;
		static readonly JMethod extractContents_mid12;
		static readonly JMethod getCollapsed_mid13;
		static readonly JMethod getCommonAncestorContainer_mid14;
		static readonly JMethod getEndContainer_mid15;
		static readonly JMethod getStartContainer_mid16;
		static readonly JMethod selectNode_mid17;
		static readonly JMethod selectNodeContents_mid18;
		static readonly JMethod setEndAfter_mid19;
		static readonly JMethod setEndBefore_mid20;
		static readonly JMethod setStartAfter_mid21;
		static readonly JMethod setStartBefore_mid22;
		static readonly JMethod surroundContents_mid23;
		
		static RangeJNIImpl()
		{
			// The values 0 to 3 are passed unchanged as the Java short in compareBoundaryPoints;
			// for example, START_TO_END sends 1.
			START_TO_START = 0;
			START_TO_END = 1;
			END_TO_END = 2;
			END_TO_START = 3;
			clazz = JClass.ForName("org/w3c/dom/ranges/Range");
			toString_mid0 = clazz.GetMethod("toString", "()Ljava/lang/String;");
			detach_mid1 = clazz.GetMethod("detach", "()V");
			getEndOffset_mid2 = clazz.GetMethod("getEndOffset", "()I");
			getStartOffset_mid3 = clazz.GetMethod("getStartOffset", "()I");
			insertNode_mid4 = clazz.GetMethod("insertNode", "(Lorg/w3c/dom/Node;)V");
			collapse_mid5 = clazz.GetMethod("collapse", "(Z)V");
			// setEnd and setStart take a node plus an int offset, as "(Lorg/w3c/dom/Node;I)V"
			// shows; the V return means nothing comes back, so they are called through CallVoid.
			setEnd_mid6 = clazz.GetMethod("setEnd", "(Lorg/w3c/dom/Node;I)V");
			setStart_mid7 = clazz.GetMethod("setStart", "(Lorg/w3c/dom/Node;I)V");
			cloneContents_mid8 = clazz.GetMethod("cloneContents", "()Lorg/w3c/dom/DocumentFragment;");
			cloneRange_mid9 = clazz.GetMethod("cloneRange", "()Lorg/w3c/dom/ranges/Range;");
			// "(SLorg/w3c/dom/ranges/Range;)S" means a short and a Range go in and a short comes
			// out, which matches the C# short parameter and the short return carried by CallShort.
			compareBoundaryPoints_mid10 = clazz.GetMethod("compareBoundaryPoints", "(SLorg/w3c/dom/ranges/Range;)S");
			deleteContents_mid11 = clazz.GetMethod("deleteContents", "()V");
			extractContents_mid12 = clazz.GetMethod("extractContents", "()Lorg/w3c/dom/DocumentFragment;");
			getCollapsed_mid13 = clazz.GetMethod("getCollapsed", "()Z");
			getCommonAncestorContainer_mid14 = clazz.GetMethod("getCommonAncestorContainer", "()Lorg/w3c/dom/Node;");
			getEndContainer_mid15 = clazz.GetMethod("getEndContainer", "()Lorg/w3c/dom/Node;");
			getStartContainer_mid16 = clazz.GetMethod("getStartContainer", "()Lorg/w3c/dom/Node;");
			selectNode_mid17 = clazz.GetMethod("selectNode", "(Lorg/w3c/dom/Node;)V");
			selectNodeContents_mid18 = clazz.GetMethod("selectNodeContents", "(Lorg/w3c/dom/Node;)V");
			setEndAfter_mid19 = clazz.GetMethod("setEndAfter", "(Lorg/w3c/dom/Node;)V");
			setEndBefore_mid20 = clazz.GetMethod("setEndBefore", "(Lorg/w3c/dom/Node;)V");
			setStartAfter_mid21 = clazz.GetMethod("setStartAfter", "(Lorg/w3c/dom/Node;)V");
			setStartBefore_mid22 = clazz.GetMethod("setStartBefore", "(Lorg/w3c/dom/Node;)V");
			surroundContents_mid23 = clazz.GetMethod("surroundContents", "(Lorg/w3c/dom/Node;)V");
		}

		/// <summary>
		/// Wraps an existing JObject; cloneRange uses this constructor to turn the Java object it
		/// gets back into a new RangeJNIImpl.
		/// </summary>
		public RangeJNIImpl(JObject other) : base(other)
		{
		}

		public static JClass JClass { get { return clazz; } }

		public java.lang.String toString()
		{
			// The returned Java string reference is wrapped in a new java.lang.String wrapper, not
			// turned into a .NET string.
			return new java.lang.String(toString_mid0.CallObject(this));
		}

		public void detach()
		{
			detach_mid1.CallVoid(this);
		}

		public int getEndOffset()
		{
			return getEndOffset_mid2.CallInt(this);
		}

		public int getStartOffset()
		{
			return getStartOffset_mid3.CallInt(this);
		}

		public void insertNode(Node arg0)
		{
			insertNode_mid4.CallVoid(this, arg0);
		}

		public void collapse(bool arg0)
		{
			collapse_mid5.CallVoid(this, arg0);
		}

		public void setEnd(Node arg0, int arg1)
		{
			setEnd_mid6.CallVoid(this, arg0, arg1);
		}

		public void setStart(Node arg0, int arg1)
		{
			setStart_mid7.CallVoid(this, arg0, arg1);
		}

		public DocumentFragment cloneContents()
		{
			return new DocumentFragmentJNIImpl(cloneContents_mid8.CallObject(this));
		}

		public Range cloneRange()
		{
			return new RangeJNIImpl(cloneRange_mid9.CallObject(this));
		}

		public short compareBoundaryPoints(short arg0, Range arg1)
		{
			// No check is made here that arg0 is one of the four codes; the value goes to Java as
			// it is. arg1 is typed as the Range interface, so the caller may pass any Range
			// implementation.
			return compareBoundaryPoints_mid10.CallShort(this, arg0, arg1);
		}

		public void deleteContents()
		{
			deleteContents_mid11.CallVoid(this);
		}

		public DocumentFragment extractContents()
		{
			return new DocumentFragmentJNIImpl(extractContents_mid12.CallObject(this));
		}

		public bool getCollapsed()
		{
			return getCollapsed_mid13.CallBoolean(this);
		}

		public Node getCommonAncestorContainer()
		{
			// getCommonAncestorContainer, getEndContainer and getStartContainer each build a new
			// NodeJNIImpl on every call, so two calls give two distinct C# wrapper objects.
			return new NodeJNIImpl(getCommonAncestorContainer_mid14.CallObject(this));
		}

		public Node getEndContainer()
		{
			return new NodeJNIImpl(getEndContainer_mid15.CallObject(this));
		}

		public Node getStartContainer()
		{
			return new NodeJNIImpl(getStartContainer_mid16.CallObject(this));
		}

		/// <summary>
		/// Each node-taking method from here down passes one Node and returns nothing, forwarding
		/// through CallVoid.
		/// </summary>
		public void selectNode(Node arg0)
		{
			selectNode_mid17.CallVoid(this, arg0);
		}

		public void selectNodeContents(Node arg0)
		{
			selectNodeContents_mid18.CallVoid(this, arg0);
		}

		public void setEndAfter(Node arg0)
		{
			setEndAfter_mid19.CallVoid(this, arg0);
		}

		public void setEndBefore(Node arg0)
		{
			setEndBefore_mid20.CallVoid(this, arg0);
		}

		public void setStartAfter(Node arg0)
		{
			setStartAfter_mid21.CallVoid(this, arg0);
		}

		public void setStartBefore(Node arg0)
		{
			setStartBefore_mid22.CallVoid(this, arg0);
		}

		public void surroundContents(Node arg0)
		{
			surroundContents_mid23.CallVoid(this, arg0);
		}
	}
}
