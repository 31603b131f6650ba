/*
 * Scales a form's controls in proportion when the form is resized. Lode records the form's
 * starting size and writes each control's name, left, top, width, height and whole-number font
 * size into its Tag, including controls on each TabControl page. rResize later reads those tags
 * and multiplies them by the ratio of current to recorded form size, so Lode must run first.
 */
using System;
using System.Windows.Forms;

class ClassResizeForm
{
    public static double rW=0, rH=0;
    public static Int32 fH = 0, fW = 0;
    public static void rResize(Form t, Boolean hasTabs)
    {
        string[] ss = null;
        double w, he;
        foreach (Control x in t.Controls)
        {
            try
            {
                // Ratios against the size saved by Lode: a form recorded at 800 wide and now 1000
                // gives w = 1.25, so a stored width of 100 becomes 125.
                w = t.Width / rW;
                he = t.Height / rH;
                // A control with no Tag throws here; the empty catch then skips that control and
                // any tab pages under it.
                ss = x.Tag.ToString().Split('/');
                if (x.Name == ss[0])
                {
                    x.Width = (int)(Convert.ToInt32(ss[3]) * w);
                    x.Height = (int)(Convert.ToInt32(ss[4]) * he);
                    x.Left = (int)(Convert.ToInt32(ss[1]) * w);
                    x.Top = (int)(Convert.ToInt32(ss[2]) * he );
                    // Font size follows the height ratio only and always uses the form's font
                    // family.
                    x.Font = new System.Drawing.Font(t.Font.FontFamily, (float)((Convert.ToInt32(ss[5])) *he));
                }
                if (hasTabs)
                {
                    if (x.GetType() == typeof(TabControl))
                    {
                        foreach (Control tt in x.Controls)
                        {
                            foreach (Control xx in tt.Controls)
                            {
                                ss = xx.Tag.ToString().Split('/');
                                if (xx.Name == ss[0])
                                {
                                    xx.Width = (int)(Convert.ToInt32(ss[3]) * w);
                                    xx.Height = (int)(Convert.ToInt32(ss[4]) * he);
                                    xx.Left = (int)(Convert.ToInt32(ss[1]) * w);
                                    xx.Top = (int)(Convert.ToInt32(ss[2]) * he );
                                    xx.Font = new System.Drawing.Font(t.Font.FontFamily, (float)((Convert.ToInt32(ss[5])) *he));
                                }
                            }
                        }
                    }
                }
            }
            catch
            {
                
            }

        }
    }
    public static void Lode(Form t)
    {
        rW = t.Width;
        rH = t.Height;
        fW = t.Width;
        fH = t.Height;
        foreach (Control x in t.Controls)
        {
            // The font size is cut to an integer, so 8.25 is stored as 8.
            x.Tag = x.Name + "/" + x.Left + "/" + x.Top + "/" + x.Width + "/" + x.Height + "/" + (int)x.Font.Size;
            if (x.GetType() == typeof(TabControl))
            {

                foreach (Control tt in x.Controls)
                {

                    foreach (Control xx in tt.Controls)
                    {
                        
                        xx.Tag = xx.Name + "/" + xx.Left + "/" + xx.Top + "/" + xx.Width + "/" + xx.Height + "/" + (int)xx.Font.Size;
                    }
                }

            }

        }
    } 

}
