Partial Class frmCapitalGain19
    Inherits System.Windows.Forms.Form

                                            '-------------------Investment in Other Details---------------------------------
                                        '---------------improovmant Cost
End Class
