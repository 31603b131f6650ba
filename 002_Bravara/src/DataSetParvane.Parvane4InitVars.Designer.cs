#pragma warning disable 1591

namespace Bravara {
    
    
    /// <summary>
    ///Represents a strongly typed in-memory cache of data.
    ///</summary>
    public partial class DataSetParvane : global::System.Data.DataSet {
        /// <summary>
        ///Represents the strongly named DataTable class.
        ///</summary>
        public partial class H_Table_Parvane4DataTable : global::System.Data.TypedTableBase<H_Table_Parvane4Row> {
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
            internal void InitVars() {
                this.columnId = base.Columns["Id"];
                this.columncode_a = base.Columns["code_a"];
                this.columncode_sh = base.Columns["code_sh"];
                this.columncode_b = base.Columns["code_b"];
                this.columncode_da = base.Columns["code_da"];
                this.columncode_dy = base.Columns["code_dy"];
                this.columnTTTT1 = base.Columns["TTTT1"];
                this.columnTTTT2 = base.Columns["TTTT2"];
                this.columnTTTT3 = base.Columns["TTTT3"];
                this.columnTTTT4 = base.Columns["TTTT4"];
                this.columnTTTT5 = base.Columns["TTTT5"];
                this.columnTTTT6 = base.Columns["TTTT6"];
                this.columnTTTT7 = base.Columns["TTTT7"];
                this.columnTTTT8 = base.Columns["TTTT8"];
                this.columnTTTT9 = base.Columns["TTTT9"];
                this.columnTTTT10 = base.Columns["TTTT10"];
                this.columnTTTT11 = base.Columns["TTTT11"];
                this.columnTTTT12 = base.Columns["TTTT12"];
                this.columnTTTT13 = base.Columns["TTTT13"];
                this.columnTTTT14 = base.Columns["TTTT14"];
                this.columnTTTT15 = base.Columns["TTTT15"];
                this.columnTTTT16 = base.Columns["TTTT16"];
                this.columnTTTT17 = base.Columns["TTTT17"];
                this.columnTTTT18 = base.Columns["TTTT18"];
                this.columnTTTT19 = base.Columns["TTTT19"];
                this.columnTTTT20 = base.Columns["TTTT20"];
                this.columnTTTT21 = base.Columns["TTTT21"];
                this.columnTTTT22 = base.Columns["TTTT22"];
                this.columnTTTT23 = base.Columns["TTTT23"];
                this.columnTTTT24 = base.Columns["TTTT24"];
                this.columnTTTT25 = base.Columns["TTTT25"];
                this.columnTTTT26 = base.Columns["TTTT26"];
                this.columnTTTT27 = base.Columns["TTTT27"];
                this.columnTTTT28 = base.Columns["TTTT28"];
                this.columnTTTT29 = base.Columns["TTTT29"];
                this.columnTTTT30 = base.Columns["TTTT30"];
                this.columnTTTT31 = base.Columns["TTTT31"];
                this.columnTTTT32 = base.Columns["TTTT32"];
                this.columnTTTT33 = base.Columns["TTTT33"];
                this.columnTTTT34 = base.Columns["TTTT34"];
                this.columnTTTT35 = base.Columns["TTTT35"];
                this.columnTTTT36 = base.Columns["TTTT36"];
                this.columnTTTT37 = base.Columns["TTTT37"];
                this.columnTTTT38 = base.Columns["TTTT38"];
                this.columnTTTT39 = base.Columns["TTTT39"];
                this.columnTTTT40 = base.Columns["TTTT40"];
                this.columnTTTT41 = base.Columns["TTTT41"];
                this.columnTTTT42 = base.Columns["TTTT42"];
                this.columnTTTT43 = base.Columns["TTTT43"];
                this.columnTTTT44 = base.Columns["TTTT44"];
                this.columnTTTT45 = base.Columns["TTTT45"];
                this.columnTTTT46 = base.Columns["TTTT46"];
                this.columnTTTT47 = base.Columns["TTTT47"];
                this.columnTTTT48 = base.Columns["TTTT48"];
                this.columnTTTT49 = base.Columns["TTTT49"];
                this.columnTTTT50 = base.Columns["TTTT50"];
                this.columnTTTT51 = base.Columns["TTTT51"];
                this.columnTTTT52 = base.Columns["TTTT52"];
                this.columnTTTT53 = base.Columns["TTTT53"];
                this.columnTTTT54 = base.Columns["TTTT54"];
                this.columnTTTT55 = base.Columns["TTTT55"];
                this.columnTTTT56 = base.Columns["TTTT56"];
                this.columnTTTT57 = base.Columns["TTTT57"];
                this.columnTTTT58 = base.Columns["TTTT58"];
                this.columnTTTT59 = base.Columns["TTTT59"];
                this.columnTTTT60 = base.Columns["TTTT60"];
                this.columnTTTT61 = base.Columns["TTTT61"];
                this.columnTTTT62 = base.Columns["TTTT62"];
                this.columnTTTT63 = base.Columns["TTTT63"];
                this.columnTTTT64 = base.Columns["TTTT64"];
                this.columnTTTT65 = base.Columns["TTTT65"];
                this.columnTTTT66 = base.Columns["TTTT66"];
                this.columnTTTT67 = base.Columns["TTTT67"];
                this.columnTTTT68 = base.Columns["TTTT68"];
                this.columnTTTT69 = base.Columns["TTTT69"];
                this.columnTTTT70 = base.Columns["TTTT70"];
                this.columnTTTT71 = base.Columns["TTTT71"];
                this.columnTTTT72 = base.Columns["TTTT72"];
                this.columnTTTT73 = base.Columns["TTTT73"];
                this.columnTTTT74 = base.Columns["TTTT74"];
                this.columnTTTT75 = base.Columns["TTTT75"];
                this.columnTTTT76 = base.Columns["TTTT76"];
                this.columnTTTT77 = base.Columns["TTTT77"];
                this.columnTTTT78 = base.Columns["TTTT78"];
                this.columnTTTT79 = base.Columns["TTTT79"];
                this.columnTTTT80 = base.Columns["TTTT80"];
                this.columnTTTT81 = base.Columns["TTTT81"];
                this.columnTTTT82 = base.Columns["TTTT82"];
                this.columnTTTT83 = base.Columns["TTTT83"];
                this.columnTTTT84 = base.Columns["TTTT84"];
                this.columnTTTT85 = base.Columns["TTTT85"];
                this.columnTTTT86 = base.Columns["TTTT86"];
                this.columnTTTT87 = base.Columns["TTTT87"];
                this.columnTTTT88 = base.Columns["TTTT88"];
                this.columnTTTT89 = base.Columns["TTTT89"];
                this.columnTTTT90 = base.Columns["TTTT90"];
                this.columnTTTT91 = base.Columns["TTTT91"];
                this.columnTTTT92 = base.Columns["TTTT92"];
                this.columnTTTT93 = base.Columns["TTTT93"];
                this.columnTTTT94 = base.Columns["TTTT94"];
                this.columnTTTT95 = base.Columns["TTTT95"];
                this.columnTTTT96 = base.Columns["TTTT96"];
                this.columnTTTT97 = base.Columns["TTTT97"];
                this.columnTTTT98 = base.Columns["TTTT98"];
                this.columnTTTT99 = base.Columns["TTTT99"];
                this.columnTTTT100 = base.Columns["TTTT100"];
                this.columnTTTT101 = base.Columns["TTTT101"];
                this.columnTTTT102 = base.Columns["TTTT102"];
                this.columnTTTT103 = base.Columns["TTTT103"];
                this.columnTTTT104 = base.Columns["TTTT104"];
                this.columnTTTT105 = base.Columns["TTTT105"];
                this.columnTTTT106 = base.Columns["TTTT106"];
                this.columnTTTT107 = base.Columns["TTTT107"];
                this.columnTTTT168 = base.Columns["TTTT168"];
                this.columnTTTT169 = base.Columns["TTTT169"];
                this.columnTTTT170 = base.Columns["TTTT170"];
                this.columnTTTT171 = base.Columns["TTTT171"];
                this.columnTTTT172 = base.Columns["TTTT172"];
                this.columnTTTT173 = base.Columns["TTTT173"];
                this.columnTTTT174 = base.Columns["TTTT174"];
                this.columnTTTT108 = base.Columns["TTTT108"];
                this.columnTTTT109 = base.Columns["TTTT109"];
                this.columnTTTT110 = base.Columns["TTTT110"];
                this.columnTTTT111 = base.Columns["TTTT111"];
                this.columnTTTT112 = base.Columns["TTTT112"];
                this.columnTTTT113 = base.Columns["TTTT113"];
                this.columnTTTT114 = base.Columns["TTTT114"];
                this.columnTTTT115 = base.Columns["TTTT115"];
                this.columnTTTT116 = base.Columns["TTTT116"];
                this.columnTTTT117 = base.Columns["TTTT117"];
                this.columnTTTT118 = base.Columns["TTTT118"];
                this.columnTTTT119 = base.Columns["TTTT119"];
                this.columnTTTT120 = base.Columns["TTTT120"];
                this.columnTTTT121 = base.Columns["TTTT121"];
                this.columnTTTT122 = base.Columns["TTTT122"];
                this.columnTTTT123 = base.Columns["TTTT123"];
                this.columnTTTT124 = base.Columns["TTTT124"];
                this.columnTTTT125 = base.Columns["TTTT125"];
                this.columnTTTT126 = base.Columns["TTTT126"];
                this.columnTTTT127 = base.Columns["TTTT127"];
                this.columnTTTT128 = base.Columns["TTTT128"];
                this.columnTTTT129 = base.Columns["TTTT129"];
                this.columnTTTT130 = base.Columns["TTTT130"];
                this.columnTTTT131 = base.Columns["TTTT131"];
                this.columnTTTT132 = base.Columns["TTTT132"];
                this.columnTTTT133 = base.Columns["TTTT133"];
                this.columnTTTT134 = base.Columns["TTTT134"];
                this.columnTTTT135 = base.Columns["TTTT135"];
                this.columnTTTT136 = base.Columns["TTTT136"];
                this.columnTTTT137 = base.Columns["TTTT137"];
                this.columnTTTT138 = base.Columns["TTTT138"];
                this.columnTTTT139 = base.Columns["TTTT139"];
                this.columnTTTT140 = base.Columns["TTTT140"];
                this.columnTTTT141 = base.Columns["TTTT141"];
                this.columnTTTT142 = base.Columns["TTTT142"];
                this.columnTTTT143 = base.Columns["TTTT143"];
                this.columnTTTT144 = base.Columns["TTTT144"];
                this.columnTTTT145 = base.Columns["TTTT145"];
                this.columnTTTT146 = base.Columns["TTTT146"];
                this.columnTTTT147 = base.Columns["TTTT147"];
                this.columnTTTT148 = base.Columns["TTTT148"];
                this.columnTTTT149 = base.Columns["TTTT149"];
                this.columnTTTT150 = base.Columns["TTTT150"];
                this.columnTTTT151 = base.Columns["TTTT151"];
                this.columnTTTT152 = base.Columns["TTTT152"];
                this.columnTTTT153 = base.Columns["TTTT153"];
                this.columnTTTT154 = base.Columns["TTTT154"];
                this.columnTTTT155 = base.Columns["TTTT155"];
                this.columnTTTT156 = base.Columns["TTTT156"];
                this.columnTTTT157 = base.Columns["TTTT157"];
                this.columnTTTT158 = base.Columns["TTTT158"];
                this.columnTTTT159 = base.Columns["TTTT159"];
                this.columnTTTT160 = base.Columns["TTTT160"];
                this.columnTTTT161 = base.Columns["TTTT161"];
                this.columnTTTT162 = base.Columns["TTTT162"];
                this.columnTTTT163 = base.Columns["TTTT163"];
                this.columnTTTT164 = base.Columns["TTTT164"];
                this.columnTTTT165 = base.Columns["TTTT165"];
                this.columnTTTT166 = base.Columns["TTTT166"];
                this.columnTTTT167 = base.Columns["TTTT167"];
                this.columnErsal = base.Columns["Ersal"];
                this.columnDataColumn1 = base.Columns["DataColumn1"];
            }
        }
    }
}

#pragma warning restore 1591
