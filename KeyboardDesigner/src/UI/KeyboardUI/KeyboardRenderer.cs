/*
 * Renders a keyboard layout document with GDI+ onto any Graphics surface, whether a control's
 * paint surface or an off-screen bitmap. DrawKeyboard builds one transform for offset, zoom and
 * template margin, then paints the background image clipped to the keyboard outline. It then has
 * DrawKey paint each visible key, and finally strokes the outline, the selection marks and an
 * optional drag highlight, so later layers sit on top. DrawKey paints one key in layers and reuses
 * the static zoomFont across its text steps. DrawToBitmap fits the document to a bitmap size,
 * draws it, and sets the document's zoom and selection back. Every failure is rethrown as a
 * KDException naming the method.
 */
using DormeTo.Utilities.Controls.Renderer;
using System;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Drawing.Imaging;
using System.Windows.Forms;
using KeyboardDesigner.BL;
using KeyboardDesigner.BL.KB;
using KeyboardDesigner.BL.KDUtilities;
using KeyboardDesigner.UI.Renderer;
using KeyboardDesigner.Properties;


namespace KeyboardDesigner.UI.KeyboardUI
{
    #region class KeyboardRenderer
    /// <summary>
    /// Holds only static drawing helpers; SetGraphicQuality and StringFormat are not declared in
    /// this class, so they come through the RenderEngine base chain.
    /// </summary>
    abstract class KeyboardRenderer : RenderEngine
    {
		/// <summary>
		/// One font object shared by every DrawKey call; each text step disposes the previous font
		/// before assigning a new one, and DrawKey disposes it at its end, so it is never read
		/// without first being reassigned.
		/// </summary>
		private static Font zoomFont = null;
		
        #region DrawKeyboard
        /// <summary>
        /// Draws with no drag highlight, so the alpha value passed on is unused.
        /// </summary>
        public static void DrawKeyboard(Graphics g, KeyboardDocument keyboard, float magnification, float xOffset, float yOffset, bool drawOutline, bool decorate)
        {
			DrawKeyboard(g, keyboard, magnification, xOffset, yOffset, drawOutline, decorate, null, 0);
		}
		
		/// <summary>
		/// Magnification and both offsets are applied through one matrix, so all drawing below
		/// works in unzoomed keyboard units. Layers are painted in a fixed order: background image,
		/// keys, outline, selection, then drag highlight, with each later layer covering the
		/// earlier ones.
		/// </summary>
		public static void DrawKeyboard(Graphics g, KeyboardDocument keyboard, float magnification, float xOffset, float yOffset, bool drawOutline, bool decorate, KeyboardKey dragHighlight, int highlightAlpha)
        {
            try
            {
                // Quality and text hinting are set before any drawing so the background and all
                // keys share the same antialiased settings.
                SetGraphicQuality(g);
                g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAliasGridFit;
                
                // Matrix operations default to MatrixOrder.Prepend, so each call applies to points
                // before the earlier ones: the margin translation runs first in keyboard units,
                // then the scale, then xOffset/yOffset in device pixels. With magnification 2 and
                // an extra offset of 10, a key at x=0 lands at xOffset + 20.
                using (Matrix m = new Matrix())
                {
                    m.Translate(xOffset, yOffset);
                    m.Scale(magnification, magnification);

                    KeyboardOverlayUnit overlayUnit = keyboard.OverlayUnit;

                    // Without a template the keyboard starts at the offset itself; with one it is
                    // pushed right and down by the margin plus the outline thickness, leaving room
                    // on the left and top for the outer half of the outline stroke drawn later.
                    float xExtraOffset = 0.0f;
                    float yExtraOffset = 0.0f;
                    
                    if (keyboard.Template != null)
                    {
                        xExtraOffset = Geometry.UnitToPixels(keyboard.Template.Margin.Left, overlayUnit);
                        yExtraOffset = Geometry.UnitToPixels(keyboard.Template.Margin.Top, overlayUnit);
                        
                        // The outline thickness is truncated to whole pixels before being added,
                        // unlike the margin, so a thickness of 2.7 pixels contributes 2.
                        xExtraOffset += (int)Geometry.UnitToPixels(keyboard.Template.OutlineThickness, overlayUnit);
                        yExtraOffset += (int)Geometry.UnitToPixels(keyboard.Template.OutlineThickness, overlayUnit);
                    }

                    m.Translate(xExtraOffset, yExtraOffset);

                    // The caller's transform is saved and put back near the end, so the Graphics
                    // leaves this method with its incoming transform when nothing throws.
                    Matrix oldTransform = g.Transform;
                    g.Transform = m;

                    // The outline path serves both as the clip for the background image and as the
                    // path the outline pen strokes; it is disposed near the end.
                    GraphicsPath keyboardOutline = keyboard.GetKeyboardOutline();
                    RectangleF keyoboardBounds = keyboardOutline.GetBounds();
                    // Graphics.Clip returns a Region copy, so this captured clip is unaffected by
                    // the SetClip calls that follow and can be restored afterwards.
                    Region originalClip = g.Clip;

                    // Replace discards the caller's clip while the background paints, so any image
                    // is cut to the keyboard shape even where it extends beyond it.
                    g.SetClip(keyboardOutline, CombineMode.Replace);

                    // Draw the Background Image
                    if( keyboard.BackgroundImage.Length > 0  )
                    {
                        // An empty path skips the image entirely; if loading returns null nothing
                        // is drawn and the keys go onto the bare surface.
                        Image backImage = Utils.LoadImage( keyboard.BackgroundImage );
                        
                        if( backImage != null )
                        {
                            switch( keyboard.BackgroundImageLayout )
                            {
                                // Stretch scales the image to the outline's bounding rectangle,
                                // ignoring aspect ratio.
                                case KeyBackImageLayout.STRETCH:
                                    g.DrawImage( backImage, keyoboardBounds );
                                    break;
                                    
                                // Centre draws at natural size around the bounds' midpoint; the
                                // image half-sizes use integer division, so a width of 101 offsets
                                // by 50. Parts outside the outline are clipped away.
                                case KeyBackImageLayout.CENTRE:
                                {
                                    RectangleF dstRect = new RectangleF( 
                                        keyoboardBounds.Left + keyoboardBounds.Width  / 2 - backImage.Width  / 2,
                                        keyoboardBounds.Top  + keyoboardBounds.Height / 2 - backImage.Height / 2,
                                        backImage.Width, 
                                        backImage.Height );
                                    g.DrawImage( backImage, dstRect );
                                }
                                    break;
                                    
                                // None draws at natural size from the bounds' top-left corner,
                                // with that corner truncated to whole units.
                                case KeyBackImageLayout.NONE:
                                    g.DrawImage( backImage, new Rectangle( (int)keyoboardBounds.Left, (int)keyoboardBounds.Top, backImage.Width, backImage.Height ) );
                                    break;
                                    
                                // Tile fills the outline path itself with repeated copies of the
                                // image.
                                case KeyBackImageLayout.TILE:
                                {
                                    using( TextureBrush keyboardBackTextureBrush = new TextureBrush( backImage, WrapMode.Tile ) )
                                    {
                                        g.FillPath(keyboardBackTextureBrush, keyboardOutline);
                                    }
                                }
                                    break;
                                    
                                // Zoom keeps the aspect ratio: calcHeight is the image height once
                                // scaled to the bounds' width, and calcWidth is the image width
                                // once scaled to the bounds' height.
                                case KeyBackImageLayout.ZOOM:
                                {
                                    int calcHeight = (int)(backImage.Height * (keyoboardBounds.Width / backImage.Width));
                                    int calcWidth  = (int)(backImage.Width  * (keyoboardBounds.Height / backImage.Height));

                                    // If fitting the height would overflow the width, the width is
                                    // fitted and the image centred vertically. For bounds 200x100
                                    // and a 400x100 image, calcHeight is 50 and calcWidth 400 >
                                    // 200, so it draws 200x50 starting 25 below the top.
                                    if (calcWidth > keyoboardBounds.Width)
                                    {
                                        g.DrawImage(backImage,
                                                    new Rectangle(
                                                        (int)keyoboardBounds.Left, 
                                                        (int)(keyoboardBounds.Top + keyoboardBounds.Height / 2) - calcHeight / 2,
                                                        (int)keyoboardBounds.Width, 
                                                        calcHeight));
                                    }
                                    else
                                    {
                                        // Otherwise the height is fitted and the image centred
                                        // horizontally: bounds 200x100 and a 100x100 image give
                                        // calcWidth 100, drawn from left + 50 at full height.
                                        g.DrawImage(backImage,
                                                    new Rectangle(
                                                        (int)(keyoboardBounds.Left + keyoboardBounds.Width / 2) - calcWidth / 2, 
                                                        (int)keyoboardBounds.Top,
                                                        calcWidth, 
                                                        (int)keyoboardBounds.Height));
                                    }
                                }
                                    break;
                            }
                        }
                    }

                    // The caller's clip is restored before the keys, so keys are not cut to the
                    // keyboard outline.
                    g.SetClip(originalClip, CombineMode.Replace);

                    // Keys are drawn in the document's enumeration order, so a later key paints
                    // over an earlier one where they overlap. Only Visible is checked here;
                    // DrawKey separately returns early for Hidden keys.
                    foreach (KeyboardKey key in keyboard)
                    {
						if (key.Visible)
						{
							DrawKey(g, key, decorate, false);
						}
					}
					
					#region Draw keyboard outline
					// The outline needs both the flag and a template, since its thickness comes
					// from the template.
					if (drawOutline && keyboard.Template != null)
                    {
                        // The pen uses the doubled thickness converted to pixels, because only the
                        // half outside the path survives the Exclude clip below.
                        float thickness = Geometry.UnitToPixels(keyboard.Template.OutlineThickness * 2, keyboard.OverlayUnit);
                        Pen outlinePen = new Pen(Color.DarkGray, thickness);
                        
                        try
                        {
                            // At or below half a pixel the clip is skipped, so a thin line is
                            // drawn whole rather than having its inner half removed.
                            if (thickness > 0.5f)
                            {
                                // Exclude combines with the current clip, which is the caller's
                                // clip restored above, and removes the inside of the outline from
                                // it.
                                g.SetClip(keyboardOutline, CombineMode.Exclude);
                            }
                            
                            g.DrawPath(outlinePen, keyboardOutline);
                            
                            if (thickness > 0.5f)
                            {
                                g.SetClip(originalClip, CombineMode.Replace);
                            }
                        }
                        finally
                        {
                            if (outlinePen != null)
                            {
                                outlinePen.Dispose();
                            }
                        }
                    }
					#endregion
					
					#region Call DrawSelectionHighlight
					// Selection marks are drawn after every key and the outline, so no
					// neighbouring key covers them.
					foreach (KeyboardKey selectedKey in keyboard.SelectedKeys)
                    {
                        if (selectedKey.Visible)
                        {
                            DrawSelectionHighlight(g, selectedKey);
                        }
                    }
    				#endregion
                    
					// The drag highlight comes last, so the dragged key and its halo appear above
					// all other keys and the selection marks.
					if (dragHighlight != null)
					{
						DrawDragHighlight(g, dragHighlight, decorate, highlightAlpha);
					}
					
                    // This disposal and the transform restore on the next line run only when
                    // nothing above threw.
                    keyboardOutline.Dispose();
                    g.Transform = oldTransform;
                }
            }
            catch (KDException kex) 
            {
                // Every caught exception, whatever its type, is wrapped in a KDException tagged
                // with this method's name; the separate catch clauses all do the same thing.
                throw new KDException("KeyboardRenderer::DrawKeyboard", kex);
            }
            catch (OutOfMemoryException memex) 
            {
                throw new KDException("KeyboardRenderer::DrawKeyboard", memex);
            }
            catch (NullReferenceException nex) 
            {
                throw new KDException("KeyboardRenderer::DrawKeyboard", nex);
            }
            catch (ArgumentNullException anex) 
            {
                throw new KDException("KeyboardRenderer::DrawKeyboard", anex);
            }
            catch (ArgumentException aex) 
            {
                throw new KDException("KeyboardRenderer::DrawKeyboard", aex);
            }
            catch (Exception ex) 
            {
                throw new KDException("KeyboardRenderer::DrawKeyboard", ex);
            }
        }
        #endregion

		#region DrawDragHighlight
		/// <summary>
		/// Marks a key under a drag with a translucent blue halo. The 9-wide stroke is centred on
		/// the path, the white fill then covers its inner half, and DrawKey repaints the key over
		/// the white, leaving only the outer half as a ring. Alpha sets the halo's opacity;
		/// Color.FromArgb throws for values outside 0 to 255, which ends in the wrap below.
		/// </summary>
		private static void DrawDragHighlight(Graphics g, KeyboardKey key, bool decorate, int alpha)
        {
            try
            {
                // Null arguments are reported as a KDException, which the catch below wraps once
                // more.
                if (key == null || g == null)
                {
                    throw new KDException("Error", "key or graphics object can not be null.");
                }
                
                // Hidden keys, and keys wholly outside the visible clip, return without drawing
                // anything.
                if( key.Hidden == true )
                {
                    return;
                }
                
                GraphicsPath keyPath = key.GetKeyPath();
                if (!g.VisibleClipBounds.IntersectsWith(keyPath.GetBounds()))
                {
                    return;
                }
				
				using (Pen pen = new Pen(Color.FromArgb(alpha, Color.Blue), 9))
				{
					g.DrawPath(pen, keyPath);
				}
				// Brushes.White is a shared system brush, so it is not disposed here.
				g.FillPath(Brushes.White, keyPath);
				
				// The decorate flag is passed through, and doubleBorder is always false here.
				DrawKey(g, key, decorate, false);
            }
            catch (KDException kex) 
            {
                throw new KDException("KeyboardRenderer::DrawSelectionHighlight", kex);
            }
            catch (OutOfMemoryException memex) 
            {
                throw new KDException("KeyboardRenderer::DrawSelectionHighlight", memex);
            }
            catch (NullReferenceException nex) 
            {
                throw new KDException("KeyboardRenderer::DrawSelectionHighlight", nex);
            }
            catch (ArgumentNullException anex) 
            {
                throw new KDException("KeyboardRenderer::DrawSelectionHighlight", anex);
            }
            catch (ArgumentException aex) 
            {
                throw new KDException("KeyboardRenderer::DrawSelectionHighlight", aex);
            }
            catch (Exception ex) 
            {
                throw new KDException("KeyboardRenderer::DrawSelectionHighlight", ex);
            }
		}
		#endregion
		
        #region DrawSelectionHighlight
        /// <summary>
        /// Marks a selected key with two striped 9-wide strokes along its outline: a red dotted one
        /// kept to the inside of the shape and a navy dashed one kept to the outside, so together
        /// they read as a double frame.
        /// </summary>
        private static void DrawSelectionHighlight( Graphics g, KeyboardKey key )
        {
            try
            {
                if( key == null || g == null )
                {
                    throw new KDException( "Error", "key or graphics object can not be null." );
                }
                
                if( key.Hidden == true )
                {
                    return;
                }
                
                GraphicsPath keyPath = key.GetKeyPath();
                if (!g.VisibleClipBounds.IntersectsWith(keyPath.GetBounds() ) )
                {
                    return;
                }
                
                // A copy of the current clip is kept so that each stroke's temporary clip can be
                // undone.
                Region originalClip = g.Clip.Clone();

                #region Draw The red squares around the key outline
                Pen pen = new Pen(Color.FromArgb(229, Color.Red), 9);
                // CompoundArray splits the pen width into filled bands given as start/end pairs
                // across 0 to 1. Here that is 0-0.4, 0.5-0.6, 0.7-0.8 and 0.9-1.0, four stripes
                // with gaps, which DashStyle.Dot then breaks into dots.
                pen.CompoundArray = new float[] { 0.0f, 0.4f, 0.5f, 0.6f, 0.7f, 0.8f, 0.9f, 1.0f };
                pen.DashStyle = DashStyle.Dot;
                // if you don't do this you get the dotted line also on the inside of the key
                g.SetClip(keyPath, CombineMode.Replace);
                // With the clip replaced by the key path, only the half of the stroke lying inside
                // the key is visible.
                g.DrawPath(pen, keyPath);
                // Restoring after each stroke is needed because Replace discarded the outer clip
                // entirely.
                g.SetClip( originalClip, CombineMode.Replace );
                pen.Dispose();
                #endregion
                
                #region Draw the dotted navy blue line around the key
                pen = new Pen(Color.FromArgb(229, Color.Navy), 9);
                // The bands are 0-0.1, 0.2-0.3, 0.4-0.5 and 0.6-1.0, giving three thin stripes and
                // one wide one.
                pen.CompoundArray = new float[] { 0.0f, 0.1f, 0.2f, 0.3f, 0.4f, 0.5f, 0.6f, 1.0f };
                pen.DashStyle = DashStyle.Dash;
                // Exclude keeps only the outside half, so this stroke never overlaps the red one.
                g.SetClip(keyPath, CombineMode.Exclude);
                g.DrawPath(pen, keyPath);
                g.SetClip( originalClip, CombineMode.Replace );
                pen.Dispose();
                #endregion
            }
            catch (KDException kex) 
            {
                throw new KDException("KeyboardRenderer::DrawSelectionHighlight", kex);
            }
            catch (OutOfMemoryException memex) 
            {
                throw new KDException("KeyboardRenderer::DrawSelectionHighlight", memex);
            }
            catch (NullReferenceException nex) 
            {
                throw new KDException("KeyboardRenderer::DrawSelectionHighlight", nex);
            }
            catch (ArgumentNullException anex) 
            {
                throw new KDException("KeyboardRenderer::DrawSelectionHighlight", anex);
            }
            catch (ArgumentException aex) 
            {
                throw new KDException("KeyboardRenderer::DrawSelectionHighlight", aex);
            }
            catch (Exception ex) 
            {
                throw new KDException("KeyboardRenderer::DrawSelectionHighlight", ex);
            }
        }
        #endregion

        #region DrawKey
        /// <summary>
        /// Paints one key in layers: a gradient or solid fill, the background image, four corner
        /// letters with diagonal dividers, the PLU number, the main text and the invalid-reference
        /// cross, all clipped to the key shape, then the border and decoration icon. keyBounds is
        /// narrowed step by step, first for the border and then for the padding. Each corner
        /// triangle is excluded from the clip once used, so later text cannot paint into it. The
        /// method also writes TextAlignment back to the key when the BackgroundImageLayout property
        /// is hidden.
        /// </summary>
        public static void DrawKey(Graphics g, KeyboardKey key, bool decorate, bool doubleBorder )
        {
            try
            {
                // Hidden keys draw nothing, independently of the Visible check in DrawKeyboard.
                if( key.Hidden == true )
                {
                    return;
                }
                
                GraphicsPath keyPath = key.GetKeyPath();
                
                RectangleF clipBounds = g.VisibleClipBounds;
                
                // Keys whose bounds miss the visible clip are skipped, so off-screen keys cost no
                // drawing.
                if (!clipBounds.IntersectsWith(keyPath.GetBounds()))
                {
                    return;
                }
                
                // Winding fill treats overlapping subpaths of the key shape as filled, where
                // Alternate would leave even-overlap areas as holes in both the fill and the clip.
                keyPath.FillMode = FillMode.Winding;
               
                // Kept to restore the full clip before the border and icon, which must not be cut
                // by the corner exclusions.
                Region originalClip = g.Clip;

                g.SetClip( keyPath, CombineMode.Replace );
                
                RectangleF keyBounds = keyPath.GetBounds();
                
                KeyboardOverlayUnit overlayUnit = key.ParentKeyboard.OverlayUnit;
                KeyboardTemplate template = key.ParentKeyboard.Template;
                
                // The template key for this position, if any, supplies custom corner-letter box
                // sizes; without a template the 20-unit defaults are used.
                KeyboardKey templateKey = template != null ? template[key.Position.ToString(KDGlobal.FormatProvider)] : null;
                
                // The border width is in the keyboard's overlay unit and converted once; the same
                // pixel value later shrinks keyBounds.
                float borderThickness = Geometry.UnitToPixels(key.BorderWidth, overlayUnit);
                
                Color borderColour = key.BorderColor;
                
                Pen borderPen = new Pen( borderColour, borderThickness );
                // Any style other than the four line styles, NONE included, turns the border off,
                // though the pen is still created and disposed.
                bool drawBorder = true;
                
                switch( key.BorderStyle )
                {
                    case KeyBorderStyle.NONE:
                        drawBorder = false;
                        break;
                    case KeyBorderStyle.SOLID:
                        borderPen.DashStyle = DashStyle.Solid;
                        break;
                    case KeyBorderStyle.DASH:
                        borderPen.DashStyle = DashStyle.Dash;
                        break;
                    case KeyBorderStyle.DASHDOT:
                        borderPen.DashStyle = DashStyle.DashDot;
                        break;
                    case KeyBorderStyle.DASHDOTDOT:
                        borderPen.DashStyle = DashStyle.DashDotDot;
                        break;
                    default:
                        drawBorder = false;
                        break;
                }
                
                // Inset keeps the whole border inside the key path, which is why keyBounds is
                // shrunk by exactly one border width per side below.
                borderPen.Alignment = PenAlignment.Inset;
                
                Brush gradientBrush = null;
                
                // The central gradient runs from GradientColour at the bounding box centre out to
                // Colour at the path edge.
                if (key.GradientStyle == KeyGradientStyle.CENTRAL)
                {
                    gradientBrush = new PathGradientBrush(keyPath)
                    {
                        CenterPoint = new PointF(keyBounds.Left + keyBounds.Width / 2, keyBounds.Top + keyBounds.Height / 2),
                        CenterColor = key.GradientColour,
                        SurroundColors = new Color[] { key.Colour }
                    };
                }
                else if (key.GradientStyle != KeyGradientStyle.NONE)
                {
                    // Subtracting 1 from the style's numeric value gives the LinearGradientMode,
                    // so a style valued 1 maps to Horizontal and 2 to Vertical. The gradient goes
                    // from GradientColour to Colour across keyBounds.
                    gradientBrush = new  LinearGradientBrush( keyBounds, 
                            key.GradientColour, 
                            key.Colour, 
                            ((LinearGradientMode)key.GradientStyle) - 1 );
                }
                else
                {
                    // With no gradient the key is filled with GradientColour alone, not Colour.
                    gradientBrush = new SolidBrush(key.GradientColour);
                }
				
                // The clip is set to the key path again around the fill and then put back, so the
                // fill leaves the clip as it found it.
                Region tempRegion = g.Clip;
                g.SetClip( keyPath, CombineMode.Replace );
                // Filling the whole bounding rectangle under the path clip paints exactly the key
                // shape.
                g.FillRectangle( gradientBrush, keyBounds );
                g.SetClip( tempRegion, CombineMode.Replace );
                
                gradientBrush.Dispose();

                // alter the bounds a bit for the background not going behind the key just show through the border
                keyBounds.Offset(borderThickness, borderThickness);
                // Bounds at (0,0) of size 100x60 with a 2-pixel border become (2,2) of size 96x56,
                // the area inside the inset border.
                keyBounds.Width -= (borderThickness * 2);
                keyBounds.Height -= (borderThickness * 2);
                
                Image keyBackImage = null;
                
                // Key images use the same layouts as the keyboard background, but inside the
                // bordered area. A failed load leaves keyBackImage null, which also decides the
                // text alignment rule further down.
                if( key.BackgroundImage.Length > 0  )
                {
                    keyBackImage = Utils.LoadImage( key.BackgroundImage );
                    
                    if( keyBackImage != null )
                    {
                        switch( key.BackgroundImageLayout )
                        {
                            case KeyBackImageLayout.STRETCH:
                                g.DrawImage( keyBackImage, keyBounds );
                                break;
                                
                            case KeyBackImageLayout.CENTRE:
                            {
                                RectangleF dstRect = new RectangleF( 
                                    keyBounds.Left + keyBounds.Width  / 2 - keyBackImage.Width  / 2,
                                    keyBounds.Top  + keyBounds.Height / 2 - keyBackImage.Height / 2,
                                    keyBackImage.Width, 
                                    keyBackImage.Height );
                                g.DrawImage( keyBackImage, dstRect );
                            }
                                break;
                                
                            case KeyBackImageLayout.NONE:
                                g.DrawImage( keyBackImage, new Rectangle( (int)keyBounds.Left, (int)keyBounds.Top, keyBackImage.Width, keyBackImage.Height ) );
                                break;
                                
                            // Tile fills the full key path, border area included, unlike the other
                            // layouts, which use the inner bounds.
                            case KeyBackImageLayout.TILE:
                            {
                                using( TextureBrush keyBackTextureBrush = new TextureBrush( keyBackImage, WrapMode.Tile ) )
                                {
                                    g.FillPath(keyBackTextureBrush, keyPath);
                                }
                            }
                                break;
                                
                            case KeyBackImageLayout.ZOOM:
                            {
                                // Zoom here fits the image into the top 80% of the inner area
                                // only, so a height of 50 becomes 40 and the bottom fifth stays
                                // free. The fit then matches the keyboard background: it fits the
                                // width and centres vertically if fitting the height would be too
                                // wide, and otherwise fits the height and centres horizontally.
                                RectangleF newKeyBounds = new RectangleF(keyBounds.X, keyBounds.Y, keyBounds.Width, keyBounds.Height - (keyBounds.Height / 100.0f) * 20.0f);

                                int calcHeight = (int)(keyBackImage.Height * (newKeyBounds.Width / keyBackImage.Width));
                                int calcWidth  = (int)(keyBackImage.Width  * (newKeyBounds.Height / keyBackImage.Height));

                                if (calcWidth > newKeyBounds.Width)
                                {
                                    g.DrawImage(keyBackImage,
                                        new Rectangle(
                                            (int)newKeyBounds.Left, 
                                            (int)(newKeyBounds.Top + newKeyBounds.Height / 2) - calcHeight / 2,
                                            (int)newKeyBounds.Width, 
                                            calcHeight));
                                }
                                else
                                {
                                    g.DrawImage(keyBackImage,
                                        new Rectangle(
                                            (int)(newKeyBounds.Left + newKeyBounds.Width / 2) - calcWidth / 2, 
                                            (int)newKeyBounds.Top,
                                            calcWidth, 
                                            (int)newKeyBounds.Height));
                                }
                            }
                                break;
                        }
                    }
                }
                // When the keyboard hides the BackgroundImageLayout property, keys with an image
                // get bottom-middle text, and keys without one go back to the text alignment
                // property's default, read as an integer. This assigns to the key itself, so the
                // value persists after drawing.
                if (keyBackImage != null && !key.ParentKeyboard.IsPropertyVisible("BackgroundImageLayout"))
                {
                    key.TextAlignment = KeyTextAlignment.BOTTOMMIDDLE;
                }
                else if (keyBackImage == null && !key.ParentKeyboard.IsPropertyVisible("BackgroundImageLayout"))
                {
                    Property p = key.ParentKeyboard.Properties.FindProperty("text", "alignment");
                    if (p != null)
                    {
                        // int.Parse throws on a non-numeric default, which ends in the KDException
                        // wrap below.
                        key.TextAlignment = (KeyTextAlignment)int.Parse(p.DefaultValue);
                    }
                }
				
				// One pen is reused for all four corner dividers, recoloured and resized for each
				// corner.
				using( Pen letterPen = new Pen( key.BorderColor, 0.1f ) )
                {
					letterPen.StartCap = LineCap.Triangle;
					letterPen.EndCap   = LineCap.Triangle;
				
                    // drawFormat refers to the StringFormat instance obtained here, and its
                    // alignment settings carry from one text step to the next within this call.
                    StringFormat drawFormat = StringFormat;
                    {
                        drawFormat.LineAlignment = StringAlignment.Center;
                        drawFormat.Alignment = StringAlignment.Center;
                        
                        #region Draw Letter 1
                        // Letter 1 sits in the top-left corner. Its box is 20x20 by default, or
                        // sized by the template key's Letter1Points when X is positive and Y is
                        // not negative. The divider runs from the box's top-right corner to its
                        // bottom-left.
                        if (key.Letter1.Length > 0)
                        {
                            RectangleF l1btr = RectangleF.FromLTRB(
                                keyBounds.Left, keyBounds.Top, keyBounds.Left + 20, keyBounds.Top + 20);

                            if (templateKey != null)
                            {
                                if (templateKey.Letter1Points.X > 0 && templateKey.Letter1Points.Y >= 0)
                                {
                                    l1btr = RectangleF.FromLTRB(
                                        keyBounds.Left,
                                        keyBounds.Top,
                                        keyBounds.Left + Geometry.UnitToPixels(templateKey.Letter1Points.X, overlayUnit),
                                        keyBounds.Top + Geometry.UnitToPixels(templateKey.Letter1Points.Y, overlayUnit));
                                }
                            }

                            using (GraphicsPath lp1 = new GraphicsPath())
                            {
                                letterPen.Color = key.LetterLine1Color;
                                letterPen.Width = key.LetterLine1Width;
                                // The triangle path is the corner cut off by the divider; it is
                                // excluded from the clip after the letter has been drawn.
                                lp1.AddPolygon(new PointF[] { l1btr.Location, new PointF(l1btr.Right, l1btr.Top), new PointF(l1btr.Left, l1btr.Bottom) });
                                g.DrawLine(letterPen, l1btr.Right, l1btr.Top, l1btr.Left, l1btr.Bottom);

                                // Halving and then growing by 20% gives 60% of the box, anchored
                                // at its top-left, so a 20x20 box becomes 12x12 and sits inside
                                // the corner triangle.
                                l1btr.Width -= l1btr.Width / 2.0f;
                                l1btr.Height -= l1btr.Height / 2.0f;
                                l1btr.Width += l1btr.Width * 0.2f;
                                l1btr.Height += l1btr.Height * 0.2f;

                                // The previous shared font is disposed before AutoFitFontSize
                                // returns a new one for this box and text; a null result skips the
                                // letter.
                                if (zoomFont != null) { zoomFont.Dispose(); }
                                using (Font baseFont = new Font("Arial", 8f, FontStyle.Regular))
                                {
                                    zoomFont = KeyboardManager.AutoFitFontSize(g, baseFont, l1btr, key.Letter1, false);
                                }

                                if (zoomFont != null)
                                {
                                    using (SolidBrush letterBrush = new SolidBrush(key.TextColour))
                                    {
                                        g.DrawString(key.Letter1, zoomFont, letterBrush, l1btr, drawFormat);
                                    }
                                }

                                // Excluding the triangle keeps everything drawn later in this key,
                                // including the main text and the invalid-reference cross, out of
                                // this corner.
                                g.SetClip(lp1, CombineMode.Exclude);
                            }
                        }
                        #endregion
                        
                        #region Draw Letter 2
                        // Letter 2 mirrors letter 1 in the top-right corner, with the divider
                        // running from the top-left to the bottom-right of its box and a 10-point
                        // base font.
                        if (key.Letter2.Length > 0)
                        {
                            RectangleF l2btr = RectangleF.FromLTRB(
                                keyBounds.Right - 20, keyBounds.Top, keyBounds.Right, keyBounds.Top + 20);

                            if (templateKey != null)
                            {
                                if (templateKey.Letter2Points.X > 0 && templateKey.Letter2Points.Y >= 0)
                                {
                                    l2btr = RectangleF.FromLTRB(
                                        keyBounds.Right - Geometry.UnitToPixels(templateKey.Letter2Points.X, overlayUnit),
                                        keyBounds.Top,
                                        keyBounds.Right,
                                        keyBounds.Top + Geometry.UnitToPixels(templateKey.Letter2Points.Y, overlayUnit));
                                }
                            }

                            using (GraphicsPath lp2 = new GraphicsPath())
                            {
                                letterPen.Color = key.LetterLine2Color;
                                letterPen.Width = key.LetterLine2Width;
                                lp2.AddPolygon(new PointF[] { l2btr.Location, new PointF(l2btr.Right, l2btr.Top), new PointF(l2btr.Right, l2btr.Bottom) });
                                g.DrawLine(letterPen, l2btr.Left, l2btr.Top, l2btr.Right, l2btr.Bottom);

                                // The offsets keep the shrunk box against the right edge. A box at
                                // left L with width 20 moves to L+10 with width 10, then back 2 to
                                // L+8 with width 12, so its right edge stays at L+20.
                                l2btr.Offset(l2btr.Width / 2.0f, 0);
                                l2btr.Width -= l2btr.Width / 2.0f;
                                l2btr.Height -= l2btr.Height / 2.0f;
                                l2btr.Offset(-l2btr.Width * 0.2f, 0);
                                l2btr.Width += l2btr.Width * 0.2f;
                                l2btr.Height += l2btr.Height * 0.2f;

                                if (zoomFont != null) { zoomFont.Dispose(); }
                                using (Font baseFont = new Font("Arial", 10f, FontStyle.Regular))
                                {
                                    zoomFont = KeyboardManager.AutoFitFontSize(g, baseFont, l2btr, key.Letter2, false);
                                }
                                if (zoomFont != null)
                                {
                                    using (SolidBrush letterBrush = new SolidBrush(key.TextColour))
                                    {
                                        g.DrawString(key.Letter2, zoomFont, letterBrush, l2btr, drawFormat);
                                    }
                                }

                                g.SetClip(lp2, CombineMode.Exclude);
                            }
                        }
                        #endregion
                        
                        #region Draw Letter 3
                        // Letter 3 takes the bottom-right corner, with its box sized from
                        // Letter3Points measured back from the right and bottom edges.
                        if (key.Letter3.Length > 0)
                        {
                            RectangleF l3btr = RectangleF.FromLTRB(
                                keyBounds.Right - 20, keyBounds.Bottom - 20, keyBounds.Right, keyBounds.Bottom);

                            if (templateKey != null)
                            {
                                if (templateKey.Letter3Points.X > 0 && templateKey.Letter3Points.Y >= 0)
                                {
                                    l3btr = RectangleF.FromLTRB(
                                        keyBounds.Right - Geometry.UnitToPixels(templateKey.Letter3Points.X, overlayUnit),
                                        keyBounds.Bottom - Geometry.UnitToPixels(templateKey.Letter3Points.Y, overlayUnit),
                                        keyBounds.Right,
                                        keyBounds.Bottom);
                                }
                            }

                            using (GraphicsPath lp3 = new GraphicsPath())
                            {
                                letterPen.Color = key.LetterLine3Color;
                                letterPen.Width = key.LetterLine3Width;
                                lp3.AddPolygon(new PointF[]{
                                    new PointF(l3btr.Right, l3btr.Bottom), 
                                    new PointF(l3btr.Left, l3btr.Bottom),
                                    new PointF(l3btr.Right, l3btr.Top)});
                                g.DrawLine(letterPen, l3btr.Right, l3btr.Top, l3btr.Left, l3btr.Bottom);

                                // The same shift-and-shrink as letter 2 is applied on both axes,
                                // so the 12x12 text box ends flush with the bottom-right corner of
                                // a 20x20 box.
                                l3btr.Offset(l3btr.Width / 2.0f, l3btr.Height / 2.0f);
                                l3btr.Width -= l3btr.Width / 2.0f;
                                l3btr.Height -= l3btr.Height / 2.0f;
                                l3btr.Offset(-l3btr.Width * 0.2f, -l3btr.Height * 0.2f);
                                l3btr.Width += l3btr.Width * 0.2f;
                                l3btr.Height += l3btr.Height * 0.2f;

                                if (zoomFont != null) { zoomFont.Dispose(); }
                                using (Font baseFont = new Font("Arial", 8f, FontStyle.Regular))
                                {
                                    zoomFont = KeyboardManager.AutoFitFontSize(g, baseFont, l3btr, key.Letter3, false);
                                }
                                if (zoomFont != null)
                                {
                                    using (SolidBrush letterBrush = new SolidBrush(key.TextColour))
                                    {
                                        g.DrawString(key.Letter3, zoomFont, letterBrush, l3btr, drawFormat);
                                    }
                                }

                                g.SetClip(lp3, CombineMode.Exclude);
                            }
                        }
                        #endregion

                        #region Draw Letter 4
                        // Letter 4 takes the bottom-left corner; Letter4Points.X sets its width
                        // and Y its height, measured from the left and bottom edges.
                        if (key.Letter4.Length > 0)
                        {
                            RectangleF l4btr = RectangleF.FromLTRB(
                                keyBounds.Left, keyBounds.Bottom - 20, keyBounds.Left + 20, keyBounds.Bottom);

                            if (templateKey != null)
                            {
                                if (templateKey.Letter4Points.X > 0 && templateKey.Letter4Points.Y >= 0)
                                {
                                    l4btr = RectangleF.FromLTRB(
                                         keyBounds.Left,
                                         keyBounds.Bottom - Geometry.UnitToPixels(templateKey.Letter4Points.Y, overlayUnit),
                                         keyBounds.Left + Geometry.UnitToPixels(templateKey.Letter4Points.X, overlayUnit),
                                         keyBounds.Bottom);
                                }
                            }

                            using (GraphicsPath lp4 = new GraphicsPath())
                            {
                                letterPen.Color = key.LetterLine4Color;
                                letterPen.Width = key.LetterLine4Width;
                                lp4.AddPolygon(new PointF[]{
                                    new PointF(l4btr.Left, l4btr.Bottom), 
                                    new PointF(l4btr.Right, l4btr.Bottom),
                                    new PointF(l4btr.Left, l4btr.Top)});
                                g.DrawLine(letterPen, l4btr.Right, l4btr.Bottom, l4btr.Left, l4btr.Top);

                                // Only the vertical shift is needed, since the box already touches
                                // the left edge; the text box ends flush with the bottom-left
                                // corner.
                                l4btr.Offset(0, l4btr.Height / 2.0f);
                                l4btr.Width -= l4btr.Width / 2.0f;
                                l4btr.Height -= l4btr.Height / 2.0f;
                                l4btr.Offset(0, -l4btr.Height * 0.2f);
                                l4btr.Width += l4btr.Width * 0.2f;
                                l4btr.Height += l4btr.Height * 0.2f;

                                if (zoomFont != null) { zoomFont.Dispose(); }
                                using (Font baseFont = new Font("Arial", 8f, FontStyle.Regular))
                                {
                                    zoomFont = KeyboardManager.AutoFitFontSize(g, baseFont, l4btr, key.Letter4, false);
                                }
                                if (zoomFont != null)
                                {
                                    using (SolidBrush letterBrush = new SolidBrush(key.TextColour))
                                    {
                                        g.DrawString(key.Letter4, zoomFont, letterBrush, l4btr, drawFormat);
                                    }
                                }

                                g.SetClip(lp4, CombineMode.Exclude);
                            }
                        }
                        #endregion

                        letterPen.Dispose();
                        
                        #region Draw PLUNumber
                        // The PLU number goes in a 13-unit strip along the bottom of the inner
                        // area, aligned right and bottom. It is not clipped out afterwards, so the
                        // main text may overlap it.
                        if( key.PLUNumber.Length > 0 )
                        {
                            RectangleF pluNumberRect = RectangleF.FromLTRB(
                                keyBounds.Left, keyBounds.Bottom - 13, keyBounds.Right, keyBounds.Bottom);
                            drawFormat.Alignment = StringAlignment.Far;
                            drawFormat.LineAlignment = StringAlignment.Far;
                            if (zoomFont != null) { zoomFont.Dispose(); }
                            // The base size is 8 points, scaled by getScaledFontSize for the
                            // surface's DPI.
                            zoomFont = new Font("Arial", getScaledFontSize(8, g.DpiX), FontStyle.Regular);
                            Font tempFont = KeyboardManager.AutoFitFontSize(g, zoomFont, 
                                pluNumberRect, key.PLUNumber, false);
                            if (tempFont != null)
                            {
                                // The fitted font replaces the base font only when it is smaller,
                                // so the PLU text can shrink to fit but never grows past the
                                // scaled 8 points.
                                if (tempFont.Size < zoomFont.Size)
                                {
                                    if (zoomFont != null) { zoomFont.Dispose(); }
                                    zoomFont = tempFont;
                                }
                                else
                                {
                                    tempFont.Dispose();
                                }
                            }

                            if (zoomFont != null)
                            {
                                using (SolidBrush pluBrush = new SolidBrush(key.TextColour))
                                {
                                    g.DrawString(key.PLUNumber, zoomFont, pluBrush, pluNumberRect, drawFormat);
                                }
                            }
                        }                        
                        #endregion
                        
                        #region Draw key text
                        // Maps the nine alignments to horizontal and vertical StringFormat values.
                        // A value outside the nine keeps whatever the format last held:
                        // bottom-right after a PLU number, otherwise centred.
                        switch( key.TextAlignment )
                        {
                            case KeyTextAlignment.BOTTOMMIDDLE:
                                drawFormat.Alignment     = StringAlignment.Center;
                                drawFormat.LineAlignment = StringAlignment.Far;
                                break;
                                
                            case KeyTextAlignment.BOTTOMLEFT:
                                drawFormat.Alignment     = StringAlignment.Near;
                                drawFormat.LineAlignment = StringAlignment.Far;
                                break;
                                
                            case KeyTextAlignment.BOTTOMRIGHT:
                                drawFormat.Alignment     = StringAlignment.Far;
                                drawFormat.LineAlignment = StringAlignment.Far;
                                break;
                                
                            case KeyTextAlignment.MIDDLEMIDDLE:
                                drawFormat.Alignment     = StringAlignment.Center;
                                drawFormat.LineAlignment = StringAlignment.Center;
                                break;
                                
                            case KeyTextAlignment.MIDDLELEFT:
                                drawFormat.Alignment     = StringAlignment.Near;
                                drawFormat.LineAlignment = StringAlignment.Center;
                                break;
                                
                            case KeyTextAlignment.MIDDLERIGHT:
                                drawFormat.Alignment     = StringAlignment.Far;
                                drawFormat.LineAlignment = StringAlignment.Center;
                                break;
                                
                            case KeyTextAlignment.TOPMIDDLE:
                                drawFormat.Alignment     = StringAlignment.Center;
                                drawFormat.LineAlignment = StringAlignment.Near;
                                break;
                                
                            case KeyTextAlignment.TOPLEFT:
                                drawFormat.Alignment     = StringAlignment.Near;
                                drawFormat.LineAlignment = StringAlignment.Near;
                                break;

                            case KeyTextAlignment.TOPRIGHT:
                                drawFormat.Alignment     = StringAlignment.Far;
                                drawFormat.LineAlignment = StringAlignment.Near;
                                break;
                        }
                        

                        // and padding for the actual key Text
                        keyBounds.Offset(Geometry.UnitToPixels(key.Padding.Left, overlayUnit), Geometry.UnitToPixels(key.Padding.Top, overlayUnit));
                        // Padding narrows the text area by its pixel value on each side; the icon
                        // step later reads the full key bounds again.
                        keyBounds.Width  -= Geometry.UnitToPixels(key.Padding.Left + key.Padding.Right, overlayUnit);
                        keyBounds.Height -= Geometry.UnitToPixels(key.Padding.Top + key.Padding.Bottom, overlayUnit);
                        
                        // Text that still does not fit is trimmed at a word boundary with an
                        // ellipsis.
                        drawFormat.Trimming = StringTrimming.EllipsisWord;
                        
                        if( zoomFont != null )
                        {
                            zoomFont.Dispose();
                        }

                        // Only the key font's size and style are used; the face is always Arial,
                        // and the size is scaled for the surface DPI.
                        zoomFont = new Font("Arial", getScaledFontSize(key.Font.Size, g.DpiX), key.Font.Style);
                        
                        // Failures while drawing the main text are swallowed, so the cross, border
                        // and icon are still drawn.
                        try
                        {
                            if (!String.IsNullOrEmpty(key.Text))
                            {
                                // The text rectangle is widened by a quarter of the font size on
                                // each side and by a fifth above and below: a 12-point font adds 3
                                // to the left and right and 2.4 above and below.
                                RectangleF temp = keyBounds;
                                temp.Offset(-zoomFont.Size / 4, -zoomFont.Size / 5);
                                temp.Width += ((zoomFont.Size / 4) * 2);
                                temp.Height += ((zoomFont.Size / 5) * 2);
                                
                                if (zoomFont != null)
                                {
                                    using (SolidBrush textBrush = new SolidBrush(key.TextColour))
                                    {
                                        g.DrawString(key.Text, zoomFont, textBrush, temp, drawFormat);
                                    }
                                }
                            }
                        }
                        catch (NullReferenceException) { }
                        catch (ArgumentException) { }
                        catch (Exception) { }                        
                        #endregion
                        
                        // Keys whose operation has invalid references get a thick translucent red
                        // diagonal across the padded text area, still clipped to the key minus its
                        // corner triangles.
                        if (!key.Operation.AreReferencesValid)
                        {
                            using (Pen invalidRefsOverlayPen = new Pen(Color.FromArgb(170, Color.Red), 13))
                            {
                                g.DrawLine(invalidRefsOverlayPen, keyBounds.Left, keyBounds.Top, keyBounds.Right, keyBounds.Bottom);
                            }
                        }

                        // The full clip comes back before the border, so the inset stroke is not
                        // cut by the excluded corner triangles.
                        g.SetClip(originalClip, CombineMode.Replace);

                        // A border needs both a positive width and a drawable style.
                        if (key.BorderWidth > 0)
                        {
                            if (drawBorder)
                            {
                                g.DrawPath(borderPen, keyPath);

                                if (doubleBorder)
                                {
                                    g.DrawPath(borderPen, keyPath);
                                }
                            }
                        }

                        // Decoration icons need the caller's decorate flag, the global
                        // ShowKeyDecoration setting and an operation on the key.
                        if( decorate && KDGlobal.ShowKeyDecoration && key.Operation != null)
                        {
                            // The icon is 16 units square but never larger than the key's smaller
                            // side, so a key 12 units tall gets a 12-unit icon, placed in the
                            // key's bottom-right corner.
                            float iconSize = 16;
                            keyBounds = keyPath.GetBounds();
                            float minSize = Math.Min(keyBounds.Width, keyBounds.Height);
                            
                            if (minSize < iconSize) { iconSize = minSize; }
                            
                            Image icon = null;
                            // A disabled key always shows the lock; an enabled key shows an icon
                            // only for the two menu operation types.
                            if ( !key.Enabled )
                            {
                                icon = Resources.Lock;
                            }
                            else
                            {
                                switch( key.Operation.OperationID )
                                {
                                    case (int)Operation.Type.OVERLAY:
                                        icon = Resources.Menu;
                                        break;
                                        
                                    case (int)Operation.Type.DYNAMICSUB:
                                        icon = Resources.Dynamic_Menu;
                                        break;
                                        
                                    default:
                                        break;
                                }
                            }
                            
                            if( icon != null )
                            {
                                g.DrawImage( icon, new RectangleF( keyBounds.Right - iconSize, keyBounds.Bottom - iconSize, iconSize, iconSize ) );
                            }
                        }
                        
                        if (zoomFont != null)
                        {
                            zoomFont.Dispose();
                        }
                        borderPen.Dispose();
                    }
                }
            }
            catch (KDException kex) 
            {
                throw new KDException("KeyboardRenderer::DrawKey", kex);
            }
            catch (OutOfMemoryException memex) 
            {
                throw new KDException("KeyboardRenderer::DrawKey", memex);
            }
            catch (NullReferenceException nex) 
            {
                throw new KDException("KeyboardRenderer::DrawKey", nex);
            }
            catch (ArgumentNullException anex) 
            {
                throw new KDException("KeyboardRenderer::DrawKey", anex);
            }
            catch (ArgumentException aex) 
            {
                throw new KDException("KeyboardRenderer::DrawKey", aex);
             }
            catch (Exception ex)
            {
                throw new KDException("KeyboardRenderer::DrawKey", ex);
            }
        }

        /// <summary>
        /// The expression simplifies to baseFontSize * 96 / currentDPI, so 8 points stays 8 at 96
        /// DPI and becomes 4 at 192 DPI. At exactly 600 DPI the result is then doubled, so 8 points
        /// gives 1.28 and then 2.56.
        /// </summary>
        private static float getScaledFontSize(float baseFontSize, float currentDPI)
        {
            float retVal = (baseFontSize) - (baseFontSize / currentDPI) * (currentDPI - 96);

            if (currentDPI == 600) { retVal *= 2.0f; }

            return retVal;
        }

        #endregion

        /// <summary>
        /// Produces a width x height image of the whole keyboard at the zoom that fits those
        /// dimensions, with the outline drawn but without decoration icons. The document's zoom and
        /// key selection are changed during the call and set back before returning, and the caller
        /// owns the returned bitmap.
        /// </summary>
        public static Bitmap DrawToBitmap(KeyboardDocument keyboard, int width, int height, bool centerAligned)
        {
            try
            {
                // The selection is saved first and reloaded after drawing, bracketing the layout
                // by ArrangeKeyboard and the zoom change.
                keyboard.SaveKeySelection();
                
                float currentZoom = keyboard.CurrentZoom;
                
                KeyboardManager.ArrangeKeyboard(keyboard);
                
                // The fit zoom is set on the document before the zoomed size is measured, and it
                // is then passed to DrawKeyboard as the magnification.
                keyboard.CurrentZoom = KeyboardManager.GetFitZoomValue( keyboard, width, height );
                
                Size realSize = KeyboardManager.GetKeyboardZoomedSize( keyboard );
                
                float xOffset = 0.0f;
                float yOffset = 0.0f;
                
                // Centring only adds space on an axis where the keyboard is smaller: a 600-wide
                // keyboard in an 800-wide bitmap gets xOffset 100, while a wider one stays at 0.
                if( centerAligned )
                {
                    if( realSize.Width < width )
                    {
                        xOffset = (width - realSize.Width) / 2.0f;
                    }
                    if( realSize.Height < height )
                    {
                        yOffset = (height - realSize.Height) / 2.0f;
                    }
                }
                
                // A new 32-bit ARGB bitmap starts fully transparent and nothing fills it first, so
                // areas outside the keyboard stay transparent.
                Bitmap keyboardImage = new Bitmap( width, height, PixelFormat.Format32bppArgb );
                
                Graphics g = Graphics.FromImage(keyboardImage);
                
                // Drawn with the outline on, decoration off and no drag highlight.
                DrawKeyboard( g, keyboard, keyboard.CurrentZoom, xOffset, yOffset, true, false );
                
                // The zoom and selection are restored only after a successful draw.
                keyboard.CurrentZoom = currentZoom;
                
                keyboard.LoadKeySelection();
                
                return keyboardImage;
            }
            catch (KDException kex) 
            {
                // Errors are wrapped with this method's name, the same way as in the drawing
                // methods.
                throw new KDException("KeyboardRenderer::DrawToBitmap", kex);
            }
            catch (Exception ex) 
            {
                throw new KDException("KeyboardRenderer::DrawToBitmap", ex);
            }
        }
        
    }
    #endregion
}
