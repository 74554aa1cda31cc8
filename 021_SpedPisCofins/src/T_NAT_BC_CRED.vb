''' <summary>
''' Values run 1 to 18 with no gaps, and each descriptive comment is below its member. Casting a
''' value outside 1 to 18 gives an unnamed value that Enum.IsDefined rejects.
''' </summary>
Public Enum T_NAT_BC_CRED
    intNatBCCred_A_Bem_Rev = 1
    '{Bens adquiridos para revenda, exceto em relação aos itens 16 e 17})
    intNatBCCred_A_Bem_Insu = 2
    '{Bens utilizados como insumo, exceto em relação aos itens 6 e 7 }")
    intNatBCCred_A_Serv_Insu = 3
    '{Serviços utilizados como insumo});
    intNatBCCred_Energ_Incl_Vapor = 4
    '{Energia elétrica e energia térmica, inclusive sob a forma de vapor});
    intNatBCCred_Alug_Pred = 5
    '{Aluguéis de prédios, máquinas e equipamentos, pagos a pessoa jurídica });
    intNatBCCred_Alug_Maq_equip = 6
    '{Alugueis de outros bens móveis e imóveis});
    intNatBCCred_Armaz_Merc_eFrete_Op_Vend = 7
    '{Armazenagem de mercadoria e frete na operação de venda, nos casos dos incisos IX e XI do "O" 3o da Lei no 10.637, de 2002 - (Redação dada pela Lei no 10.865, de 2004) });
    intNatBCCred_Contrapres_Arrend_Mercant = 8
    '{Contraprestações de arrendamento mercantil } {(Redação dada pela Lein o 10.865, de 2004) });
    intNatBCCred_Maq_Equip_Outros_Incorp_Ativo_Enc_Depr = 9
    '{Máquinas, equipamentos e outros bens incorporados ao ativo imobilizado adquiridos ou fabricados para locação a terceiros" });
    intNatBCCred_Maq_Equip_Outros_Incorp_Ativo_Vlr_Depr = 10
    '{Máquinas, equipamentos e outros bens incorporados ao ativo imobilizado, adquiridos ou fabricados para utilização na produção de bens destinados à venda ou na prestação de serviço};
    intNatBCCred_Amort_Depr_edif_Bens_Imov = 11
    '{Amortização e depreciação de edificações e benfeitorias em imóveis próprios ou de terceiros });
    intNatBCCred_Dev_Vds_Suj_Inc_Nao_Cumul = 12
    '{Devolvidas, sujeitas ao regime de incidência não-cumulativa da contribuição});
    intNatBCCred_Outras_Op_Direito_Cred = 13
    '{Outras operações com direito a crédito});
    intNatBCCred_Ativ_Transp_Carg_SubContrat = 14
    '{Atividade de transporte de cargas, subcontratada de Pessoa Jurídica inscrita no Simples Nacional, optante pelo Anexo II da LC 123/06 });
    intNatBCCred_Ativ_Imob_Cust_Incorrid_Und_Imob = 15
    '{Atividade imobiliária: custo incorrido de unidade imobiliária });
    intNatBCCred_Ativ_Imob_Cust_Orc_Unid_Nao_Concluid = 16
    '{Atividade imobiliária: custo orçado de unidade não concluída});
    intNatBCCred_Ativ_Serv_Limp_Manu = 17
    '{Atividade de prestação de serviços de limpeza, conservação e manutenção});
    intNatBCCred_Esto_Abert_Bens = 18
    '{Estoque de Abertura de bens
End Enum
