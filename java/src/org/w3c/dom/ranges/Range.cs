/*
 * Declares the .NET side of the W3C DOM Range contract. A range spans a start and an end boundary,
 * each a container node plus an offset, with methods to move those boundaries, compare them with
 * another range, and copy, extract, delete or wrap the content between them.
 */
using System;
using Caffeine.Jni;

namespace org.w3c.dom.ranges {
  /// <summary>
  /// Java interface org.w3c.dom.ranges.Range; RangeJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Range {
    java.lang.String toString();
    void detach();
    int getEndOffset();
    int getStartOffset();
    void insertNode(Node arg0);
    void collapse(bool arg0);
    void setEnd(Node arg0, int arg1);
    void setStart(Node arg0, int arg1);
    DocumentFragment cloneContents();
    Range cloneRange();
    short compareBoundaryPoints(short arg0, Range arg1);
    void deleteContents();
    DocumentFragment extractContents();
    bool getCollapsed();
    Node getCommonAncestorContainer();
    Node getEndContainer();
    Node getStartContainer();
    void selectNode(Node arg0);
    void selectNodeContents(Node arg0);
    void setEndAfter(Node arg0);
    void setEndBefore(Node arg0);
    void setStartAfter(Node arg0);
    void setStartBefore(Node arg0);
    void surroundContents(Node arg0);
  }
}
