Partial Class Form_Main_mali_a1
    Inherits System.Windows.Forms.Form

    Friend WithEvents DockSite7 As DevComponents.DotNetBar.DockSite
    Friend WithEvents DockSite8 As DevComponents.DotNetBar.DockSite
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ارسالبهایکسلToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ارسالاطاعاتToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents تعویضToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ثبتفیشToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents بازسازیکدحسابهاToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents آپدیتکدینکToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents آدرسToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents ToolStripStatusLabel10 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ماشینحسابToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ButtonItem40 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem38 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem43 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem45 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem46 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem47 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents پیشبینیتعهداتقطعيسنواتيToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents مصوبتعهداتقطعيسنواتيToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents اصلاحومتتمپیشنهادیتعهداتقطعيسنواتيToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents اصلاحومتمممصوبتعهداتقطعيسنواتيToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents پیشنهادیمنابعومصارفسازمانهاشرکتهاوموسساتToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents مصوبمنابعومصارفسازمانهاشرکتهاوموسساتToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents اصلاحومتممپیشنهادیمنابعومصارفسازمانهاشرکتهاوموسساتToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents اصلاحومتمممصوبمنابعومصارفسازمانهاشرکتهاوموسساتToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ارسالبهسامانهکشورToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents صورتوضعیتToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents گزارشمعاملاتفصلیToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ButtonItem48 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem49 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem50 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents برگشتToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
