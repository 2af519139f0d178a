''' <summary>
''' Defines, for each kind of record the program can look up, a fixed set of column tables and a
''' shared method that opens a frmPesquisaSimples set up for that record. Each record kind has three
''' parallel arrays: a two-column array of header text plus a one-letter code, an array of MySQL
''' select expressions, and an array of expressions handed to the form as filter columns. Each
''' Pesquisar method copies a title, a table expression, an ordering and those three arrays onto a
''' new form's properties, then shows the form owned by the calling form. The arrays are the only
''' shared state, and nothing else is kept between calls.
''' </summary>
Public Class modPesquisa

    ''' <summary>
    ''' Header rows used by PesquisarUC. Each row is header text plus a one-letter code, in the same
    ''' order as the select expressions below. Unlike the other column tables, it is declared
    ''' without an As clause.
    ''' </summary>
    Private Shared p6_uc_colunas = {{"Código", "D"}, _
                                    {"Nome", "E"}, _
                                    {"Sequência", "D"}, _
                                    {"Rota", "D"}, _
                                    {"Grupo", "D"}}
    ''' <summary>
    ''' Select expressions for PesquisarUC, matching the header rows position for position.
    ''' Backticks are MySQL identifier quotes, so names that collide with keywords still parse.
    ''' Unlike the other lists, the first entry has no AS alias.
    ''' </summary>
    Private Shared p7_uc_colunasLista = {"`id`", "`nome`", _
                                         "`sequencia`", "`rota`", _
                                         "`grupo`"}
    ''' <summary>
    ''' Assigning an array copies only the reference, so this field and the list above are a single
    ''' array object. Changing an element through either name changes what PesquisarUC hands to the
    ''' form through both properties.
    ''' </summary>
    Private Shared p8_uc_colunasFiltro = p7_uc_colunasLista

    ''' <summary>
    ''' Six header rows for PesquisarCorrente. Row i labels entry i of the list and filter arrays
    ''' that follow, so adding or removing a column means editing all three arrays at the same
    ''' index.
    ''' </summary>
    Private Shared p6_corrente_colunas(,) As String = {{"Código", "D"}, _
                                                     {"Descrição", "E"}, _
                                                     {"Corrente Mínima", "D"}, _
                                                     {"Corrente Máxima", "D"}, _
                                                     {"Unidade", "C"}, _
                                                     {"Ativo", "C"}}
    ''' <summary>
    ''' The last entry turns the numeric ativo flag into display text: 0 gives 'Não', 1 gives 'Sim',
    ''' and anything else gives '-'. A NULL ativo also gives '-', because NULL = 0 and NULL = 1 are
    ''' never true, so both IF tests fall through. CONVERT ... USING utf8 fixes the character set of
    ''' that text, and the alias keeps the result column named ativo.
    ''' </summary>
    Private Shared p7_corrente_colunasLista() As String = _
                                {"`id` AS `id`", _
                                 "`descricao`", _
                                 "`corrente_minima`", _
                                 "`corrente_maxima`", _
                                 "`unidade`", _
                                 "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8) AS `ativo`"}
    ''' <summary>
    ''' Same expressions as the list, without AS aliases. The ativo entry repeats the whole IF
    ''' expression rather than naming the alias. If these entries are placed in a WHERE clause, the
    ''' full expression is needed, because MySQL does not accept select-list aliases there.
    ''' </summary>
    Private Shared p8_corrente_colunasFiltro() As String = _
                                {"`id`", _
                                   "`descricao`", _
                                   "`corrente_minima`", _
                                   "`corrente_maxima`", _
                                   "`unidade`", _
                                   "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8)"}

    ''' <summary>
    ''' Code, description and ativo layout. The three disjuntor arrays each hold three entries in
    ''' the same order.
    ''' </summary>
    Private Shared p6_disjuntor_colunas(,) As String = {{"Código", "D"}, _
                                                     {"Descrição", "E"}, _
                                                     {"Ativo", "C"}}
    ''' <summary>
    ''' Same ativo mapping as the corrente list: 0 becomes 'Não', 1 becomes 'Sim', and other values
    ''' or NULL become '-'.
    ''' </summary>
    Private Shared p7_disjuntor_colunasLista() As String = _
                                {"`id` AS `id`", _
                                 "`descricao`", _
                                 "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8) AS `ativo`"}
    ''' <summary>
    ''' Alias-free counterpart of the list above, handed to the form as its filter columns.
    ''' </summary>
    Private Shared p8_disjuntor_colunasFiltro() As String = _
                                {"`id`", _
                                   "`descricao`", _
                                   "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8)"}

    ''' <summary>
    ''' Contents equal the disjuntor arrays but are separate array instances, so editing one set
    ''' leaves the other unchanged.
    ''' </summary>
    Private Shared p6_fabricante_colunas(,) As String = {{"Código", "D"}, _
                                                     {"Descrição", "E"}, _
                                                     {"Ativo", "C"}}
    ''' <summary>
    ''' id keeps an explicit alias so the result column is still named id. ativo is rendered as
    ''' 'Sim', 'Não' or '-'.
    ''' </summary>
    Private Shared p7_fabricante_colunasLista() As String = _
                                {"`id` AS `id`", _
                                 "`descricao`", _
                                 "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8) AS `ativo`"}
    ''' <summary>
    ''' Filter counterpart of the fabricante list, with the aliases removed.
    ''' </summary>
    Private Shared p8_fabricante_colunasFiltro() As String = _
                                {"`id`", _
                                 "`descricao`", _
                                 "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8)"}

    ''' <summary>
    ''' Four columns: code, description, sigla and the ativo text. The order is the same across the
    ''' three formacaoRamal arrays.
    ''' </summary>
    Private Shared p6_formacaoRamal_colunas(,) As String = {{"Código", "D"}, _
                                                     {"Descrição", "E"}, _
                                                     {"Sigla", "C"}, _
                                                     {"Ativo", "C"}}
    ''' <summary>
    ''' The sigla column is selected as stored. Only ativo is transformed, into 'Sim', 'Não' or '-'.
    ''' </summary>
    Private Shared p7_formacaoRamal_colunasLista() As String = _
                                {"`id` AS `id`", _
                                 "`descricao`", _
                                 "`sigla`", _
                                 "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8) AS `ativo`"}
    ''' <summary>
    ''' Filter expressions in the same order as the list, with the aliases removed.
    ''' </summary>
    Private Shared p8_formacaoRamal_colunasFiltro() As String = _
                                {"`id`", _
                                 "`descricao`", _
                                 "`sigla`", _
                                 "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8)"}

    ''' <summary>
    ''' Six header rows matching the six select expressions of the ramal list. Two of them, Código
    ''' and Cód Almox, are codes.
    ''' </summary>
    Private Shared p6_Ramal_colunas(,) As String = {{"Código", "D"}, _
                                                 {"Cód Almox", "D"}, _
                                                 {"Descrição", "E"}, _
                                                 {"Fase", "C"}, _
                                                 {"Tipo Ligação", "C"}, _
                                                 {"Ativo", "C"}}
    ''' <summary>
    ''' The fase column joins fase_a, fase_b, fase_c and fase_n into one string: values 'A', 'B', ''
    ''' and 'N' give 'ABN'. In MySQL, CONCAT returns NULL when any argument is NULL, so a single
    ''' NULL phase blanks the whole cell. Both id columns carry explicit aliases so their result
    ''' names stay id and id_almox.
    ''' </summary>
    Private Shared p7_Ramal_colunasLista() As String = _
                                {"`id` AS `id`", _
                                 "`id_almox` AS `id_almox`", _
                                 "`descricao_almox`", _
                                 "convert(concat(fase_a,fase_b,fase_c,fase_n) using utf8) as fase", _
                                 "`tipo_ligacao`", _
                                 "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8) AS `ativo`"}
    ''' <summary>
    ''' Filter entries for PesquisarRamal: the code, the warehouse description and the ativo text
    ''' expression without its alias.
    ''' </summary>
    Private Shared p8_Ramal_colunasFiltro() As String = _
                                {"`id`", _
                                 "`descricao_almox`", _
                                 "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8)"}

    ''' <summary>
    ''' Six columns for PesquisarFornecedor. Cidade is read from the municipio column and UF from
    ''' uf, as the list below shows.
    ''' </summary>
    Private Shared p6_fornec_colunas(,) As String = {{"Código", "D"}, _
                                                    {"Nome", "E"}, _
                                                    {"Tipo", "C"}, _
                               {"CNPJ", "E"}, _
                               {"Cidade", "E"}, _
                               {"UF", "C"}}
    ''' <summary>
    ''' Plain column names, except id, which carries an explicit alias. The order matches the header
    ''' rows.
    ''' </summary>
    Private Shared p7_fornec_colunasLista() As String = {"`id` AS `id`", _
                                                        "`nome`", _
                                                        "`tipo`", _
                                                        "`cnpj`", _
                                                        "`municipio`", _
                                                        "`uf`"}
    ''' <summary>
    ''' The same six names as the list, without the alias on id.
    ''' </summary>
    Private Shared p8_fornec_colunasFiltro() As String = {"`id`", _
                                                         "`nome`", _
                                                         "`tipo`", _
                                                         "`cnpj`", _
                                                         "`municipio`", _
                                                         "`uf`"}

    ''' <summary>
    ''' Code, description and ativo text, in the same three-column pattern as disjuntor and
    ''' fabricante.
    ''' </summary>
    Private Shared p6_grandezaMedida_colunas(,) As String = {{"Código", "D"}, _
                                                     {"Descrição", "E"}, _
                                                     {"Ativo", "C"}}
    ''' <summary>
    ''' ativo rendered as 'Sim', 'Não' or '-'. A NULL flag falls through both IF tests to '-'.
    ''' </summary>
    Private Shared p7_grandezaMedida_colunasLista() As String = _
                                {"`id` AS `id`", _
                                 "`descricao`", _
                                 "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8) AS `ativo`"}
    ''' <summary>
    ''' Filter counterpart with the aliases dropped.
    ''' </summary>
    Private Shared p8_grandezaMedida_colunasFiltro() As String = _
                                {"`id`", _
                                 "`descricao`", _
                                 "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8)"}

    ''' <summary>
    ''' Code, description, sigla and ativo columns for PesquisarIsolacaoRamal.
    ''' </summary>
    Private Shared p6_isolacaoRamal_colunas(,) As String = {{"Código", "D"}, _
                                                     {"Descrição", "E"}, _
                                                     {"Sigla", "C"}, _
                                                     {"Ativo", "C"}}
    ''' <summary>
    ''' Select expressions in header order. ativo is turned into display text, as in the other
    ''' tables.
    ''' </summary>
    Private Shared p7_isolacaoRamal_colunasLista() As String = _
                                {"`id` AS `id`", _
                                 "`descricao`", _
                                 "`sigla`", _
                                 "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8) AS `ativo`"}
    ''' <summary>
    ''' Alias-free filter expressions in the same order as the list.
    ''' </summary>
    Private Shared p8_isolacaoRamal_colunasFiltro() As String = _
                                {"`id`", _
                                 "`descricao`", _
                                 "`sigla`", _
                                 "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8)"}

    ''' <summary>
    ''' Two columns. The header says Nome while the data comes from the descricao column.
    ''' </summary>
    Private Shared p6_local_colunas(,) As String = {{"Código", "D"}, _
                               {"Nome", "E"}}
    ''' <summary>
    ''' id keeps an explicit alias, and descricao fills the Nome header.
    ''' </summary>
    Private Shared p7_local_colunasLista() As String = {"`id` AS `id`", _
                                                       "`descricao`"}
    ''' <summary>
    ''' Filter entries matching the two list entries.
    ''' </summary>
    Private Shared p8_local_colunasFiltro() As String = {"`id`", _
                                                        "`descricao`"}

    ''' <summary>
    ''' Code, description and unit for the warehouse material search. There is no ativo column, so
    ''' no Sim/Não text is produced for these rows.
    ''' </summary>
    Private Shared p6_materialAlmox_colunas(,) As String = {{"Código", "D"}, _
                                                    {"Descrição", "E"}, _
                               {"Unid", "E"}}
    ''' <summary>
    ''' Columns read directly, with id aliased to itself.
    ''' </summary>
    Private Shared p7_materialAlmox_colunasLista() As String = {"`id` AS `id`", _
                                                        "`descricao`", _
                                                        "`unidade`"}
    ''' <summary>
    ''' Same three names without the alias.
    ''' </summary>
    Private Shared p8_materialAlmox_colunasFiltro() As String = {"`id`", _
                                                         "`descricao`", _
                                                         "`unidade`"}

    ''' <summary>
    ''' Code, description, sigla and ativo, the same layout as isolacaoRamal and formacaoRamal.
    ''' </summary>
    Private Shared p6_materialRamal_colunas(,) As String = {{"Código", "D"}, _
                                                     {"Descrição", "E"}, _
                                                     {"Sigla", "C"}, _
                                                     {"Ativo", "C"}}
    ''' <summary>
    ''' ativo converted to 'Sim', 'Não' or '-'. The other columns are selected as stored.
    ''' </summary>
    Private Shared p7_materialRamal_colunasLista() As String = _
                                {"`id` AS `id`", _
                                 "`descricao`", _
                                 "`sigla`", _
                                 "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8) AS `ativo`"}
    ''' <summary>
    ''' Filter expressions in the same order, without aliases.
    ''' </summary>
    Private Shared p8_materialRamal_colunasFiltro() As String = _
                                {"`id`", _
                                 "`descricao`", _
                                 "`sigla`", _
                                 "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8)"}

    ''' <summary>
    ''' Eighteen header rows, the widest layout in the class. The first fifteen label columns of the
    ''' meter row, and the last three label columns taken from the joined uc table.
    ''' </summary>
    Private Shared p6_medidor_colunas(,) As String = {{"Código", "D"}, _
                                                 {"Número", "E"}, _
                                                 {"Modelo", "E"}, _
                                                 {"Data de Fabricação", "C"}, _
                                                 {"Fase de Ligação", "C"}, _
                                                 {"Nº Dígitos", "D"}, _
                                                 {"Tipo", "E"}, _
                                                 {"Fabricante", "E"}, _
                                                 {"Corrente", "E"}, _
                                                 {"Tensão", "E"}, _
                                                 {"Tipo de Fase", "E"}, _
                                                 {"Tipo de Padrão de Medição", "E"}, _
                                                 {"Disjuntor", "E"}, _
                                                 {"Situação", "E"}, _
                                                 {"Grandeza de Medida", "E"}, _
                                                 {"Código UC", "D"}, _
                                                 {"Zona, Livro e Conta", "E"}, _
                                                 {"Nome", "E"}}
    ''' <summary>
    ''' Every entry is qualified with md or uc, the aliases created in PesquisarMedidor's table
    ''' expression. Both tables have an id column (the join compares md.id with uc.id_medidor and
    ''' selects uc.id), so an unqualified id would be ambiguous. Aliasing uc.id as id_uc and the uc
    ''' name as nome_uc keeps the result column names distinct from the meter's own.
    ''' </summary>
    Private Shared p7_medidor_colunasLista() As String = {"`md`.`id` AS `id`", _
                                                     "`md`.`numero`", _
                                                     "`md`.`modelo`", _
                                                     "`md`.`data_fabricacao`", _
                                                     "`md`.`fase_ligacao`", _
                                                     "`md`.`numero_digitos`", _
                                                     "`md`.`descricao_tipo_medidor`", _
                                                     "`md`.`descricao_fabricante`", _
                                                     "`md`.`descricao_corrente`", _
                                                     "`md`.`descricao_tensao`", _
                                                     "`md`.`descricao_tipo_fase`", _
                                                     "`md`.`descricao_tipo_padrao_medicao`", _
                                                     "`md`.`descricao_disjuntor`", _
                                                     "`md`.`situacao`", _
                                                     "`md`.`descricao_tipo_grandeza_medida`", _
                                                     "`uc`.`id` AS `id_uc`", _
                                                     "CONVERT(CONCAT(LEFT(`uc`.`zlc`, 3), '.', MID(`uc`.`zlc`, 4, 2), '.', RIGHT(`uc`.`zlc`, 6)) USING utf8) AS `zlc_uc`", _
                                                     "`uc`.`nome` AS `nome_uc`"}
    ''' <summary>
    ''' The zlc entry cuts the value into 3, 2 and 6 characters joined by dots. LEFT takes
    ''' characters 1 to 3, MID(…,4,2) takes characters 4 and 5, and RIGHT takes the last six, so
    ''' '12345678901' becomes '123.45.678901'. A shorter value makes the pieces overlap or repeat
    ''' characters. The filter entries are the list entries without their aliases.
    ''' </summary>
    Private Shared p8_medidor_colunasFiltro() As String = {"`md`.`id`", _
                                                     "`md`.`numero`", _
                                                     "`md`.`modelo`", _
                                                     "`md`.`data_fabricacao`", _
                                                     "`md`.`fase_ligacao`", _
                                                     "`md`.`numero_digitos`", _
                                                     "`md`.`descricao_tipo_medidor`", _
                                                     "`md`.`descricao_fabricante`", _
                                                     "`md`.`descricao_corrente`", _
                                                     "`md`.`descricao_tensao`", _
                                                     "`md`.`descricao_tipo_fase`", _
                                                     "`md`.`descricao_tipo_padrao_medicao`", _
                                                     "`md`.`descricao_disjuntor`", _
                                                     "`md`.`situacao`", _
                                                     "`md`.`descricao_tipo_grandeza_medida`", _
                                                     "`uc`.`id`", _
                                                     "CONVERT(CONCAT(LEFT(`uc`.`zlc`, 3), '.', MID(`uc`.`zlc`, 4, 2), '.', RIGHT(`uc`.`zlc`, 6)) USING utf8)", _
                                                     "`uc`.`nome`"}

    ''' <summary>
    ''' The code column comes from id_permissao rather than id.
    ''' </summary>
    Private Shared p6_perfilUsuario_colunas(,) As String = {{"Código", "D"}, _
                                          {"Descrição", "E"}}
    ''' <summary>
    ''' descricao is written without backticks, which MySQL accepts for names that are not reserved
    ''' words.
    ''' </summary>
    Private Shared p7_perfilUsuario_colunasLista() As String = {"`id_permissao` AS `id_permissao`", _
                                                               "descricao"}
    ''' <summary>
    ''' Same two columns as the list, without the alias.
    ''' </summary>
    Private Shared p8_perfilUsuario_colunasFiltro() As String = {"`id_permissao`", _
                                                               "descricao"}

    ''' <summary>
    ''' Code, name, sigla and ativo. Nome is filled from the descricao column.
    ''' </summary>
    Private Shared p6_postoTrans_colunas(,) As String = {{"Código", "D"}, _
                                            {"Nome", "E"}, _
                                            {"Sigla", "C"}, _
                                            {"Ativo", "C"}}
    ''' <summary>
    ''' descricao and sigla are unquoted here. They parse the same as the backticked form used
    ''' elsewhere.
    ''' </summary>
    Private Shared p7_postoTrans_colunasLista() As String = _
                                {"`id` AS `id`", _
                                 "descricao", "sigla", _
                                 "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8) AS `ativo`"}
    ''' <summary>
    ''' Filter counterpart, with the ativo expression repeated in full.
    ''' </summary>
    Private Shared p8_postoTrans_colunasFiltro() As String = _
                                {"`id`", _
                                 "descricao", "sigla", _
                                 "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8)"}

    ''' <summary>
    ''' Mirrors the corrente and tensao layouts: code, description, minimum, maximum, unit and
    ''' ativo.
    ''' </summary>
    Private Shared p6_potencia_colunas(,) As String = {{"Código", "D"}, _
                                                     {"Descrição", "E"}, _
                                                     {"Potência Mínima", "D"}, _
                                                     {"Potência Máxima", "D"}, _
                                                     {"Unidade", "C"}, _
                                                     {"Ativo", "C"}}
    ''' <summary>
    ''' The minimum and maximum columns are selected as stored. Only ativo becomes display text.
    ''' </summary>
    Private Shared p7_potencia_colunasLista() As String = _
                                {"`id` AS `id`", _
                                 "`descricao`", _
                                 "`potencia_minima`", _
                                 "`potencia_maxima`", _
                                 "`unidade`", _
                                 "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8) AS `ativo`"}
    ''' <summary>
    ''' Alias-free filter expressions in header order.
    ''' </summary>
    Private Shared p8_potencia_colunasFiltro() As String = _
                                {"`id`", _
                                   "`descricao`", _
                                   "`potencia_minima`", _
                                   "`potencia_maxima`", _
                                   "`unidade`", _
                                   "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8)"}

    ''' <summary>
    ''' Code, description, sigla and ativo for PesquisarProprietario.
    ''' </summary>
    Private Shared p6_proprietario_colunas(,) As String = {{"Código", "D"}, _
                           {"Descrição", "E"}, _
                           {"Sigla", "C"}, _
                           {"Ativo", "C"}}
    ''' <summary>
    ''' Same four-column pattern as the ramal lookup tables, with ativo rendered as text.
    ''' </summary>
    Private Shared p7_proprietario_colunasLista() As String = _
                                {"`id` AS `id`", _
                                 "`descricao`", _
                                 "`sigla`", _
                                 "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8) AS `ativo`"}
    ''' <summary>
    ''' Filter expressions matching the list order.
    ''' </summary>
    Private Shared p8_proprietario_colunasFiltro() As String = _
                                {"`id`", _
                                 "`descricao`", _
                                 "`sigla`", _
                                 "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8)"}

    ''' <summary>
    ''' Here ativo comes before sigla. The list and filter arrays keep that order, so row i of the
    ''' headers still labels entry i.
    ''' </summary>
    Private Shared p6_situacao_colunas(,) As String = {{"Código", "D"}, _
                           {"Descrição", "E"}, _
                           {"Ativo", "C"}, _
                           {"Sigla", "C"}}
    ''' <summary>
    ''' sigla is unquoted and last. ativo is third, converted to 'Sim', 'Não' or '-'.
    ''' </summary>
    Private Shared p7_situacao_colunasLista() As String = _
                                {"`id` AS `id`", _
                                 "`descricao`", _
                                 "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8) AS `ativo`", _
                                 "sigla"}
    ''' <summary>
    ''' Filter counterpart in the same order as the list.
    ''' </summary>
    Private Shared p8_situacao_colunasFiltro() As String = _
                                {"`id`", _
                                 "`descricao`", _
                                 "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8)", _
                                 "sigla"}

    ''' <summary>
    ''' Code, description, minimum and maximum voltage, unit and ativo, the same shape as the
    ''' corrente and potencia tables.
    ''' </summary>
    Private Shared p6_tensao_colunas(,) As String = {{"Código", "D"}, _
                                                     {"Descrição", "E"}, _
                                                     {"Tensão Mínima", "D"}, _
                                                     {"Tensão Máxima", "D"}, _
                                                     {"Unidade", "C"}, _
                                                     {"Ativo", "C"}}
    ''' <summary>
    ''' Numeric range columns are read as stored. ativo becomes display text.
    ''' </summary>
    Private Shared p7_tensao_colunasLista() As String = _
                                {"`id` AS `id`", _
                                 "`descricao`", _
                                 "`tensao_minima`", _
                                 "`tensao_maxima`", _
                                 "`unidade`", _
                                 "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8) AS `ativo`"}
    ''' <summary>
    ''' Filter counterpart without aliases.
    ''' </summary>
    Private Shared p8_tensao_colunasFiltro() As String = _
                                {"`id`", _
                                   "`descricao`", _
                                   "`tensao_minima`", _
                                   "`tensao_maxima`", _
                                   "`unidade`", _
                                   "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8)"}

    ''' <summary>
    ''' Three-column layout used by PesquisarTensaoIsolacaoRamal.
    ''' </summary>
    Private Shared p6_tensaoIsolacaoRamal_colunas(,) As String = {{"Código", "D"}, _
                                                 {"Descrição", "E"}, _
                                                 {"Ativo", "C"}}
    ''' <summary>
    ''' ativo mapped from 0 or 1 to 'Não' or 'Sim', and to '-' otherwise.
    ''' </summary>
    Private Shared p7_tensaoIsolacaoRamal_colunasLista() As String = _
                                {"`id` AS `id`", _
                                 "`descricao`", _
                                 "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8) AS `ativo`"}
    ''' <summary>
    ''' Filter counterpart with the alias removed.
    ''' </summary>
    Private Shared p8_tensaoIsolacaoRamal_colunasFiltro() As String = _
                                {"`id`", _
                                 "`descricao`", _
                                 "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8)"}


    ''' <summary>
    ''' Code, description and ativo for PesquisarTipoFase.
    ''' </summary>
    Private Shared p6_tipoFase_colunas(,) As String = {{"Código", "D"}, _
                                                 {"Descrição", "E"}, _
                                                 {"Ativo", "C"}}
    ''' <summary>
    ''' Same ativo conversion as the other lookup tables.
    ''' </summary>
    Private Shared p7_tipoFase_colunasLista() As String = _
                                {"`id` AS `id`", _
                                 "`descricao`", _
                                 "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8) AS `ativo`"}
    ''' <summary>
    ''' Alias-free filter counterpart.
    ''' </summary>
    Private Shared p8_tipoFase_colunasFiltro() As String = _
                                {"`id`", _
                                 "`descricao`", _
                                 "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8)"}

    ''' <summary>
    ''' Code, description and ativo for PesquisarTipoMedidor.
    ''' </summary>
    Private Shared p6_tipoMedidor_colunas(,) As String = {{"Código", "D"}, _
                                          {"Descrição", "E"}, _
                                          {"Ativo", "C"}}
    ''' <summary>
    ''' ativo is shown as 'Sim', 'Não' or '-'.
    ''' </summary>
    Private Shared p7_tipoMedidor_colunasLista() As String = _
                                {"`id` AS `id`", _
                                 "`descricao`", _
                                 "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8) AS `ativo`"}
    ''' <summary>
    ''' Filter counterpart in list order.
    ''' </summary>
    Private Shared p8_tipoMedidor_colunasFiltro() As String = _
                                {"`id`", _
                                 "`descricao`", _
                                 "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8)"}

    ''' <summary>
    ''' Eight columns. Unlike most tables here, ativo is selected raw, so it shows the stored value
    ''' rather than Sim/Não text.
    ''' </summary>
    Private Shared p6_tipoMedidorAlmox_colunas(,) As String = {{"Código", "D"}, _
                                          {"Código Almox", "D"}, _
                                          {"Descrição Almox", "E"}, _
                                          {"Número", "E"}, _
                                          {"Modelo", "E"}, _
                                          {"Fase de Ligação", "C"}, _
                                          {"Dígitos", "C"}, _
                                          {"Ativo", "C"}}
    ''' <summary>
    ''' Column names straight from the table. Both id columns keep explicit aliases, and ativo has
    ''' no IF conversion.
    ''' </summary>
    Private Shared p7_tipoMedidorAlmox_colunasLista() As String = _
                                {"`id` AS `id`", _
                                 "`id_almox` AS `id_almox`", _
                                 "`descricao_almox`", _
                                 "`numero`", "`modelo`", _
                                 "`fase_ligacao`", _
                                 "`numero_digitos`", _
                                 "`ativo`"}
    ''' <summary>
    ''' Filter entries match the list one for one, including the raw ativo column.
    ''' </summary>
    Private Shared p8_tipoMedidorAlmox_colunasFiltro() As String = _
                                {"`id`", _
                                 "`id_almox`", _
                                 "`descricao_almox`", _
                                 "`numero`", "`modelo`", _
                                 "`fase_ligacao`", _
                                 "`numero_digitos`", _
                                 "`ativo`"}

    ''' <summary>
    ''' Code, description and ativo for PesquisarTipoPadraoMedicao.
    ''' </summary>
    Private Shared p6_padraoMedicao_colunas(,) As String = {{"Código", "D"}, _
                                                    {"Descrição", "E"}, _
                                                    {"Ativo", "C"}}
    ''' <summary>
    ''' ativo converted to display text, as in the other lookup tables.
    ''' </summary>
    Private Shared p7_padraoMedicao_colunasLista() As String = _
                                {"`id` AS `id`", _
                                 "`descricao`", _
                                 "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8) AS `ativo`"}
    ''' <summary>
    ''' Filter counterpart without the alias.
    ''' </summary>
    Private Shared p8_padraoMedicao_colunasFiltro() As String = _
                                {"`id`", _
                                 "`descricao`", _
                                 "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8)"}

    ''' <summary>
    ''' Code, name, sigla and ativo. Nome is filled from descricao.
    ''' </summary>
    Private Shared p6_unidadeTrans_colunas(,) As String = {{"Código", "D"}, _
                                                          {"Nome", "E"}, _
                                                          {"Sigla", "C"}, _
                                                          {"Ativo", "C"}}
    ''' <summary>
    ''' descricao and sigla share one source line but remain separate array entries, in header
    ''' order.
    ''' </summary>
    Private Shared p7_unidadeTrans_colunasLista() As String = _
                                {"`id` AS `id`", _
                                 "`descricao`", "`sigla`", _
                                 "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8) AS `ativo`"}
    ''' <summary>
    ''' Filter counterpart with ativo spelled out in full.
    ''' </summary>
    Private Shared p8_unidadeTrans_colunasFiltro() As String = _
                                {"`id`", _
                                 "`descricao`", "`sigla`", _
                                 "CONVERT(IF(`ativo` = 0, 'Não', IF(`ativo` = 1, 'Sim', '-')) USING utf8)"}

    ''' <summary>
    ''' Code, warehouse code and warehouse description for PesquisarTransformador. There is no ativo
    ''' column.
    ''' </summary>
    Private Shared p6_transformador_colunas(,) As String = {{"Código", "D"}, _
                                                    {"Código Almox", "D"}, _
                                                    {"Descrição Almox", "E"}}
    ''' <summary>
    ''' Both id columns carry explicit aliases.
    ''' </summary>
    Private Shared p7_transformador_colunasLista() As String = {"`id` AS `id`", _
                                                        "`id_almox` AS `id_almox`", _
                                                        "`descricao_almox`"}
    ''' <summary>
    ''' Same three columns without aliases.
    ''' </summary>
    Private Shared p8_transformador_colunasFiltro() As String = {"`id`", _
                                                         "`id_almox`", _
                                                         "`descricao_almox`"}


    ''' <summary>
    ''' Code and name for PesquisarUsuario.
    ''' </summary>
    Private Shared p6_usuario_colunas(,) As String = {{"Código", "D"}, _
                               {"Nome", "E"}}
    ''' <summary>
    ''' id is aliased to itself, and nome is read directly.
    ''' </summary>
    Private Shared p7_usuario_colunasLista() As String = {"`id` AS `id`", _
                                                         "`nome`"}
    ''' <summary>
    ''' Filter counterpart of the two list entries.
    ''' </summary>
    Private Shared p8_usuario_colunasFiltro() As String = {"`id`", _
                                                         "`nome`"}

    ''' <summary>
    ''' Opens a search form over the corrente table of the database named by pStrBD_Medicao and
    ''' returns as soon as the form is shown. pFormOrigem and pMetodoOrigem are only stored on the
    ''' form, and pFormOrigem is also the owner passed to Show. pFormOrigem is ByRef but never
    ''' reassigned, so the caller's variable is left unchanged.
    ''' </summary>
    Public Shared Sub PesquisarCorrente(ByRef pFormOrigem As Form, _
                                        ByVal pMetodoOrigem As String, _
                                        ByVal pStrBD_Medicao As String, _
                                        Optional ByVal pCriterioOpcional As String = "")

        ' A new form instance is created on each call, so nothing from a previous search carries
        ' over.
        Dim f As New Apoio.UI.frmPesquisaSimples
        f.p0TituloJanelaPesquisa = "Pesquisar Corrente"
        f.p1FormOrigem = pFormOrigem
        f.p2MetodoOrigem = pMetodoOrigem
        ' The database name is concatenated without backticks, so a name that needs quoting must
        ' arrive already quoted. A Nothing name is treated by & as an empty string, which gives
        ' '.`corrente`'.
        f.p3Tabela = pStrBD_Medicao & ".`corrente`"
        ' Passed through unchanged. The default empty string supplies no extra criterion.
        f.p4CriterioOpcional = pCriterioOpcional
        ' Empty ordering. PesquisarFornecedor, PesquisarMaterialAlmox and a few others pass an id
        ' column instead.
        f.p5OrdemListagem = ""

        ' The three arrays assigned here line up index by index: header row i, list entry i and
        ' filter entry i describe the same column.
        f.p6Colunas = modPesquisa.p6_corrente_colunas
        f.p7ColunasLista = modPesquisa.p7_corrente_colunasLista
        f.p8ColunasFiltro = modPesquisa.p8_corrente_colunasFiltro
        ' Set to True in every Pesquisar method of this class.
        f.p9RetornarResultado = True
        ' No grouping is requested. p10GroupBy is empty in every method here.
        f.p10GroupBy = ""
        ' Show with an owner opens the window modelessly, so this Sub returns before the user
        ' picks anything. Any selection can only reach the caller through the form, not through
        ' this call.
        f.Show(pFormOrigem)

    End Sub

    ''' <summary>
    ''' Same sequence as PesquisarCorrente, over the ramal table.
    ''' </summary>
    Public Shared Sub PesquisarRamal(ByRef pFormOrigem As Form, _
                                    ByVal pMetodoOrigem As String, _
                                    ByVal pStrBD_Medicao As String, _
                                    Optional ByVal pCriterioOpcional As String = "")

        Dim f As New Apoio.UI.frmPesquisaSimples
        f.p0TituloJanelaPesquisa = "Pesquisar Ramal"
        f.p1FormOrigem = pFormOrigem
        f.p2MetodoOrigem = pMetodoOrigem

        ' Unlike PesquisarCorrente, this method wraps the database name in backticks, so the
        ' caller passes a bare name. A name already containing backticks would end up quoted
        ' twice.
        f.p3Tabela = "`" & pStrBD_Medicao & "`.`ramal`"
        f.p4CriterioOpcional = pCriterioOpcional
        f.p5OrdemListagem = ""

        f.p6Colunas = modPesquisa.p6_Ramal_colunas
        f.p7ColunasLista = modPesquisa.p7_Ramal_colunasLista
        f.p8ColunasFiltro = modPesquisa.p8_Ramal_colunasFiltro
        f.p9RetornarResultado = True
        f.p10GroupBy = ""
        f.Show(pFormOrigem)

    End Sub

    ''' <summary>
    ''' Same sequence as PesquisarCorrente, over the disjuntor table.
    ''' </summary>
    Public Shared Sub PesquisarDisjuntor(ByRef pFormOrigem As Form, _
                                      ByVal pMetodoOrigem As String, _
                                      ByVal pStrBD_Medicao As String, _
                                      Optional ByVal pCriterioOpcional As String = "")

        Dim f As New Apoio.UI.frmPesquisaSimples
        f.p0TituloJanelaPesquisa = "Pesquisar Disjuntor"
        f.p1FormOrigem = pFormOrigem
        f.p2MetodoOrigem = pMetodoOrigem
        ' The database name is concatenated unquoted, as in PesquisarCorrente.
        f.p3Tabela = pStrBD_Medicao & ".`disjuntor`"
        f.p4CriterioOpcional = pCriterioOpcional
        f.p5OrdemListagem = ""

        f.p6Colunas = modPesquisa.p6_disjuntor_colunas
        f.p7ColunasLista = modPesquisa.p7_disjuntor_colunasLista
        f.p8ColunasFiltro = modPesquisa.p8_disjuntor_colunasFiltro
        f.p9RetornarResultado = True
        f.p10GroupBy = ""
        f.Show(pFormOrigem)

    End Sub

    ''' <summary>
    ''' Same sequence as PesquisarCorrente, over the fabricante table.
    ''' </summary>
    Public Shared Sub PesquisarFabricante(ByRef pFormOrigem As Form, _
                                  ByVal pMetodoOrigem As String, _
                                  ByVal pStrBD_Medicao As String, _
                                  Optional ByVal pCriterioOpcional As String = "")

        Dim f As New Apoio.UI.frmPesquisaSimples
        f.p0TituloJanelaPesquisa = "Pesquisar Fabricantes"
        f.p1FormOrigem = pFormOrigem
        f.p2MetodoOrigem = pMetodoOrigem
        ' Unquoted database prefix. A Nothing name leaves just '.`fabricante`'.
        f.p3Tabela = pStrBD_Medicao & ".`fabricante`"
        f.p4CriterioOpcional = pCriterioOpcional
        f.p5OrdemListagem = ""

        f.p6Colunas = modPesquisa.p6_fabricante_colunas
        f.p7ColunasLista = modPesquisa.p7_fabricante_colunasLista
        f.p8ColunasFiltro = modPesquisa.p8_fabricante_colunasFiltro
        f.p9RetornarResultado = True
        f.p10GroupBy = ""
        f.Show(pFormOrigem)

    End Sub

    ''' <summary>
    ''' Same sequence as PesquisarCorrente, over the ramal_formacao table.
    ''' </summary>
    Public Shared Sub PesquisarFormacaoRamal(ByRef pFormOrigem As Form, _
                                    ByVal pMetodoOrigem As String, _
                                    ByVal pStrBD_Medicao As String, _
                                    Optional ByVal pCriterioOpcional As String = "")

        Dim f As New Apoio.UI.frmPesquisaSimples
        f.p0TituloJanelaPesquisa = "Pesquisar Formação de Ramal"
        f.p1FormOrigem = pFormOrigem
        f.p2MetodoOrigem = pMetodoOrigem
        ' The table name differs from the method name: ramal_formacao.
        f.p3Tabela = pStrBD_Medicao & ".`ramal_formacao`"
        f.p4CriterioOpcional = pCriterioOpcional
        f.p5OrdemListagem = ""

        f.p6Colunas = modPesquisa.p6_formacaoRamal_colunas
        f.p7ColunasLista = modPesquisa.p7_formacaoRamal_colunasLista
        f.p8ColunasFiltro = modPesquisa.p8_formacaoRamal_colunasFiltro
        f.p9RetornarResultado = True
        f.p10GroupBy = ""
        f.Show(pFormOrigem)

    End Sub

    ''' <summary>
    ''' Takes the warehouse database name instead of the medição one. Rows are ordered by id.
    ''' </summary>
    Public Shared Sub PesquisarFornecedor(ByRef pFormOrigem As Form, _
                                          ByVal pMetodoOrigem As String, _
                                          ByVal pBancoAlmox As String, _
                                          Optional ByVal pCriterioOpcional As String = "")

        Dim f As New Apoio.UI.frmPesquisaSimples
        f.p0TituloJanelaPesquisa = "Pesquisar Fornecedores"
        f.p1FormOrigem = pFormOrigem
        f.p2MetodoOrigem = pMetodoOrigem
        ' The database name is wrapped in backticks here, so callers pass it unquoted.
        f.p3Tabela = "`" & pBancoAlmox & "`.`fornecedor`"
        f.p4CriterioOpcional = pCriterioOpcional
        ' Ordered by id, unlike most of the medição lookups, which leave the order empty.
        f.p5OrdemListagem = "`id`"

        f.p6Colunas = modPesquisa.p6_fornec_colunas
        f.p7ColunasLista = modPesquisa.p7_fornec_colunasLista
        f.p8ColunasFiltro = modPesquisa.p8_fornec_colunasFiltro
        f.p9RetornarResultado = True
        f.p10GroupBy = ""
        f.Show(pFormOrigem)

    End Sub

    ''' <summary>
    ''' Same sequence as PesquisarCorrente, over the grandeza_medida table.
    ''' </summary>
    Public Shared Sub PesquisarGrandezaMedida(ByRef pFormOrigem As Form, _
                            ByVal pMetodoOrigem As String, _
                            ByVal pStrBD_Medicao As String, _
                            Optional ByVal pCriterioOpcional As String = "")

        Dim f As New Apoio.UI.frmPesquisaSimples
        f.p0TituloJanelaPesquisa = "Pesquisar Grandeza de Medida"
        f.p1FormOrigem = pFormOrigem
        f.p2MetodoOrigem = pMetodoOrigem
        ' Unquoted database prefix, as in PesquisarCorrente.
        f.p3Tabela = pStrBD_Medicao & ".`grandeza_medida`"
        f.p4CriterioOpcional = pCriterioOpcional
        f.p5OrdemListagem = ""

        f.p6Colunas = modPesquisa.p6_grandezaMedida_colunas
        f.p7ColunasLista = modPesquisa.p7_grandezaMedida_colunasLista
        f.p8ColunasFiltro = modPesquisa.p8_grandezaMedida_colunasFiltro
        f.p9RetornarResultado = True
        f.p10GroupBy = ""
        f.Show(pFormOrigem)

    End Sub

    ''' <summary>
    ''' Same sequence as PesquisarCorrente, over the ramal_isolacao table.
    ''' </summary>
    Public Shared Sub PesquisarIsolacaoRamal(ByRef pFormOrigem As Form, _
                            ByVal pMetodoOrigem As String, _
                            ByVal pStrBD_Medicao As String, _
                            Optional ByVal pCriterioOpcional As String = "")

        Dim f As New Apoio.UI.frmPesquisaSimples
        f.p0TituloJanelaPesquisa = "Pesquisar Isolação de Ramal"
        f.p1FormOrigem = pFormOrigem
        f.p2MetodoOrigem = pMetodoOrigem
        ' The table name differs from the method name: ramal_isolacao.
        f.p3Tabela = pStrBD_Medicao & ".`ramal_isolacao`"
        f.p4CriterioOpcional = pCriterioOpcional
        f.p5OrdemListagem = ""

        f.p6Colunas = modPesquisa.p6_isolacaoRamal_colunas
        f.p7ColunasLista = modPesquisa.p7_isolacaoRamal_colunasLista
        f.p8ColunasFiltro = modPesquisa.p8_isolacaoRamal_colunasFiltro
        f.p9RetornarResultado = True
        f.p10GroupBy = ""
        f.Show(pFormOrigem)

    End Sub

    ''' <summary>
    ''' Same sequence as PesquisarCorrente, over the local_instalacao table.
    ''' </summary>
    Public Shared Sub PesquisarLocalInstalacao(ByRef pFormOrigem As Form, _
                                  ByVal pMetodoOrigem As String, _
                                  ByVal pStrBD_Medicao As String, _
                                  Optional ByVal pCriterioOpcional As String = "")

        Dim f As New Apoio.UI.frmPesquisaSimples
        f.p0TituloJanelaPesquisa = "Pesquisar Local de Instalação"
        f.p1FormOrigem = pFormOrigem
        f.p2MetodoOrigem = pMetodoOrigem
        ' Unquoted database prefix followed by the backticked table name.
        f.p3Tabela = pStrBD_Medicao & ".`local_instalacao`"
        f.p4CriterioOpcional = pCriterioOpcional
        f.p5OrdemListagem = ""

        f.p6Colunas = modPesquisa.p6_local_colunas
        f.p7ColunasLista = modPesquisa.p7_local_colunasLista
        f.p8ColunasFiltro = modPesquisa.p8_local_colunasFiltro
        f.p9RetornarResultado = True
        f.p10GroupBy = ""
        f.Show(pFormOrigem)

    End Sub

    ''' <summary>
    ''' Opens the warehouse material search, ordered by id.
    ''' </summary>
    Public Shared Sub PesquisarMaterialAlmox(ByRef pFormOrigem As Form, _
                              ByVal pMetodoOrigem As String, _
                              ByVal pBdAlmox As String, _
                              Optional ByVal pCriterioOpcional As String = "")

        Dim f As New Apoio.UI.frmPesquisaSimples
        f.p0TituloJanelaPesquisa = "Pesquisar Material do Almoxarifado"
        f.p1FormOrigem = pFormOrigem
        f.p2MetodoOrigem = pMetodoOrigem
        ' pBdAlmox is concatenated unquoted, unlike the backtick-wrapped name in
        ' PesquisarFornecedor, so the two methods expect the warehouse name in different forms
        ' when quoting matters.
        f.p3Tabela = pBdAlmox & ".`material`"
        f.p4CriterioOpcional = pCriterioOpcional
        f.p5OrdemListagem = "`id`"

        f.p6Colunas = modPesquisa.p6_materialAlmox_colunas
        f.p7ColunasLista = modPesquisa.p7_materialAlmox_colunasLista
        f.p8ColunasFiltro = modPesquisa.p8_materialAlmox_colunasFiltro
        f.p9RetornarResultado = True
        f.p10GroupBy = ""
        f.Show(pFormOrigem)

    End Sub

    ''' <summary>
    ''' Same sequence as PesquisarCorrente, over the ramal_material table.
    ''' </summary>
    Public Shared Sub PesquisarMaterialRamal(ByRef pFormOrigem As Form, _
                          ByVal pMetodoOrigem As String, _
                          ByVal pStrBD_Medicao As String, _
                          Optional ByVal pCriterioOpcional As String = "")

        Dim f As New Apoio.UI.frmPesquisaSimples
        f.p0TituloJanelaPesquisa = "Pesquisar Material de Ramal"
        f.p1FormOrigem = pFormOrigem
        f.p2MetodoOrigem = pMetodoOrigem
        ' The table name differs from the method name: ramal_material.
        f.p3Tabela = pStrBD_Medicao & ".`ramal_material`"
        f.p4CriterioOpcional = pCriterioOpcional
        f.p5OrdemListagem = ""

        f.p6Colunas = modPesquisa.p6_materialRamal_colunas
        f.p7ColunasLista = modPesquisa.p7_materialRamal_colunasLista
        f.p8ColunasFiltro = modPesquisa.p8_materialRamal_colunasFiltro
        f.p9RetornarResultado = True
        f.p10GroupBy = ""
        f.Show(pFormOrigem)

    End Sub

    ''' <summary>
    ''' Opens the meter search over a join of meters and uc rows rather than a single table.
    ''' </summary>
    Public Shared Sub PesquisarMedidor(ByRef pFormOrigem As Form, _
                            ByVal pMetodoOrigem As String, _
                            ByVal pstrBD_Medicao As String, _
                            Optional ByVal pCriterioOpcional As String = "")

        Dim f As New Apoio.UI.frmPesquisaSimples
        f.p0TituloJanelaPesquisa = "Pesquisar Medidor"
        f.p1FormOrigem = pFormOrigem
        f.p2MetodoOrigem = pMetodoOrigem
        ' The table expression is a whole FROM fragment: medidor aliased md, left-joined to uc on
        ' md.id = uc.id_medidor. A meter with no matching uc row still appears, with the uc
        ' columns NULL. A meter referenced by two uc rows appears twice. The uc table is not
        ' qualified with a database, so MySQL resolves it against the connection's default
        ' database, not pstrBD_Medicao.
        f.p3Tabela = "`" & pstrBD_Medicao & "`.`medidor` AS `md` LEFT JOIN `uc` ON (`md`.`id` = `uc`.`id_medidor`) "
        f.p4CriterioOpcional = pCriterioOpcional
        f.p5OrdemListagem = ""

        f.p6Colunas = modPesquisa.p6_medidor_colunas
        f.p7ColunasLista = modPesquisa.p7_medidor_colunasLista
        f.p8ColunasFiltro = modPesquisa.p8_medidor_colunasFiltro
        f.p9RetornarResultado = True
        ' No grouping, so duplicate meter rows produced by the join are not collapsed.
        f.p10GroupBy = ""
        f.Show(pFormOrigem)

    End Sub

    ''' <summary>
    ''' Takes no database parameter. The table is read from the fixed nss database.
    ''' </summary>
    Public Shared Sub PesquisarPerfilUsuario(ByRef pFormOrigem As Form, _
                      ByVal pMetodoOrigem As String, _
                      Optional ByVal pCriterioOpcional As String = "")

        Dim f As New Apoio.UI.frmPesquisaSimples
        f.p0TituloJanelaPesquisa = "Pesquisar Perfil de Acesso"
        f.p1FormOrigem = pFormOrigem
        f.p2MetodoOrigem = pMetodoOrigem
        ' The profile rows come from the permissao_menu table.
        f.p3Tabela = "`nss`.`permissao_menu`"
        f.p4CriterioOpcional = pCriterioOpcional
        ' Ordered by id_permissao, which is also the code column of this search.
        f.p5OrdemListagem = "`id_permissao`"

        f.p6Colunas = modPesquisa.p6_perfilUsuario_colunas
        f.p7ColunasLista = modPesquisa.p7_perfilUsuario_colunasLista
        f.p8ColunasFiltro = modPesquisa.p8_perfilUsuario_colunasFiltro
        f.p9RetornarResultado = True
        f.p10GroupBy = ""
        f.Show(pFormOrigem)

    End Sub

    ''' <summary>
    ''' Takes no database parameter.
    ''' </summary>
    Public Shared Sub PesquisarPostoTransformador(ByRef pFormOrigem As Form, _
                                                  ByVal pMetodoOrigem As String, _
                                                  Optional ByVal pCriterioOpcional As String = "")

        Dim f As New Apoio.UI.frmPesquisaSimples
        f.p0TituloJanelaPesquisa = "Pesquisar Posto Transformador"
        f.p1FormOrigem = pFormOrigem
        f.p2MetodoOrigem = pMetodoOrigem
        ' Unqualified table name, so MySQL resolves it against the connection's current default
        ' database.
        f.p3Tabela = "`tipo_posto`"
        f.p4CriterioOpcional = pCriterioOpcional
        f.p5OrdemListagem = "`id`"

        f.p6Colunas = modPesquisa.p6_postoTrans_colunas
        f.p7ColunasLista = modPesquisa.p7_postoTrans_colunasLista
        f.p8ColunasFiltro = modPesquisa.p8_postoTrans_colunasFiltro
        f.p9RetornarResultado = True
        f.p10GroupBy = ""
        f.Show(pFormOrigem)

    End Sub

    ''' <summary>
    ''' Same sequence as PesquisarCorrente, over the potencia table.
    ''' </summary>
    Public Shared Sub PesquisarPotencia(ByRef pFormOrigem As Form, _
                                        ByVal pMetodoOrigem As String, _
                                        ByVal pstrBD_Medicao As String, _
                                        Optional ByVal pCriterioOpcional As String = "")

        Dim f As New Apoio.UI.frmPesquisaSimples
        f.p0TituloJanelaPesquisa = "Pesquisar Potência"
        f.p1FormOrigem = pFormOrigem
        f.p2MetodoOrigem = pMetodoOrigem
        ' Unquoted database prefix, as in PesquisarCorrente.
        f.p3Tabela = pstrBD_Medicao & ".`potencia`"
        f.p4CriterioOpcional = pCriterioOpcional
        f.p5OrdemListagem = ""

        f.p6Colunas = modPesquisa.p6_potencia_colunas
        f.p7ColunasLista = modPesquisa.p7_potencia_colunasLista
        f.p8ColunasFiltro = modPesquisa.p8_potencia_colunasFiltro
        f.p9RetornarResultado = True
        f.p10GroupBy = ""
        f.Show(pFormOrigem)

    End Sub

    ''' <summary>
    ''' Same sequence as PesquisarCorrente, over the proprietario table.
    ''' </summary>
    Public Shared Sub PesquisarProprietario(ByRef pFormOrigem As Form, _
                        ByVal pMetodoOrigem As String, _
                        ByVal pstrBD_Medicao As String, _
                        Optional ByVal pCriterioOpcional As String = "")

        Dim f As New Apoio.UI.frmPesquisaSimples
        f.p0TituloJanelaPesquisa = "Pesquisar Proprietários"
        f.p1FormOrigem = pFormOrigem
        f.p2MetodoOrigem = pMetodoOrigem
        ' Unquoted database prefix followed by the backticked table name.
        f.p3Tabela = pstrBD_Medicao & ".`proprietario`"
        f.p4CriterioOpcional = pCriterioOpcional
        f.p5OrdemListagem = ""

        f.p6Colunas = modPesquisa.p6_proprietario_colunas
        f.p7ColunasLista = modPesquisa.p7_proprietario_colunasLista
        f.p8ColunasFiltro = modPesquisa.p8_proprietario_colunasFiltro
        f.p9RetornarResultado = True
        f.p10GroupBy = ""
        f.Show(pFormOrigem)

    End Sub

    ''' <summary>
    ''' Same sequence as PesquisarCorrente, over the situacao table.
    ''' </summary>
    Public Shared Sub PesquisarSituacao(ByRef pFormOrigem As Form, _
                      ByVal pMetodoOrigem As String, _
                      ByVal pstrBD_Medicao As String, _
                      Optional ByVal pCriterioOpcional As String = "")

        Dim f As New Apoio.UI.frmPesquisaSimples
        f.p0TituloJanelaPesquisa = "Pesquisar Situação"
        f.p1FormOrigem = pFormOrigem
        f.p2MetodoOrigem = pMetodoOrigem
        ' Unquoted database prefix followed by the backticked table name.
        f.p3Tabela = pstrBD_Medicao & ".`situacao`"
        f.p4CriterioOpcional = pCriterioOpcional
        f.p5OrdemListagem = ""

        f.p6Colunas = modPesquisa.p6_situacao_colunas
        f.p7ColunasLista = modPesquisa.p7_situacao_colunasLista
        f.p8ColunasFiltro = modPesquisa.p8_situacao_colunasFiltro
        f.p9RetornarResultado = True
        f.p10GroupBy = ""
        f.Show(pFormOrigem)

    End Sub

    ''' <summary>
    ''' Same sequence as PesquisarCorrente, over the tensao table.
    ''' </summary>
    Public Shared Sub PesquisarTensao(ByRef pFormOrigem As Form, _
                                    ByVal pMetodoOrigem As String, _
                                    ByVal pstrBD_Medicao As String, _
                                    Optional ByVal pCriterioOpcional As String = "")

        Dim f As New Apoio.UI.frmPesquisaSimples
        f.p0TituloJanelaPesquisa = "Pesquisar Tensão"
        f.p1FormOrigem = pFormOrigem
        f.p2MetodoOrigem = pMetodoOrigem
        ' Unquoted database prefix followed by the backticked table name.
        f.p3Tabela = pstrBD_Medicao & ".`tensao`"
        f.p4CriterioOpcional = pCriterioOpcional
        f.p5OrdemListagem = ""

        f.p6Colunas = modPesquisa.p6_tensao_colunas
        f.p7ColunasLista = modPesquisa.p7_tensao_colunasLista
        f.p8ColunasFiltro = modPesquisa.p8_tensao_colunasFiltro
        f.p9RetornarResultado = True
        f.p10GroupBy = ""
        f.Show(pFormOrigem)

    End Sub

    ''' <summary>
    ''' Takes its own database name, pstrBD_FatD, rather than the medição one.
    ''' </summary>
    Public Shared Sub PesquisarUC(ByRef pFormOrigem As Form, _
                          ByVal pMetodoOrigem As String, _
                          ByVal pstrBD_FatD As String, _
                          Optional ByVal pCriterioOpcional As String = "")

        Dim f As New Apoio.UI.frmPesquisaSimples
        f.p0TituloJanelaPesquisa = "Pesquisar Unidade Consumidora"
        f.p1FormOrigem = pFormOrigem
        f.p2MetodoOrigem = pMetodoOrigem
        ' Unquoted database prefix. A Nothing name yields '.`uc`'.
        f.p3Tabela = pstrBD_FatD & ".`uc`"
        f.p4CriterioOpcional = pCriterioOpcional
        f.p5OrdemListagem = ""

        ' The values assigned to p7ColunasLista and p8ColunasFiltro are the same array object.
        f.p6Colunas = modPesquisa.p6_uc_colunas
        f.p7ColunasLista = modPesquisa.p7_uc_colunasLista
        f.p8ColunasFiltro = modPesquisa.p8_uc_colunasFiltro
        f.p9RetornarResultado = True
        f.p10GroupBy = ""
        f.Show(pFormOrigem)

    End Sub

    ''' <summary>
    ''' Takes no database parameter.
    ''' </summary>
    Public Shared Sub PesquisarTensaoIsolacaoRamal(ByRef pFormOrigem As Form, _
                ByVal pMetodoOrigem As String, _
                Optional ByVal pCriterioOpcional As String = "")

        Dim f As New Apoio.UI.frmPesquisaSimples
        f.p0TituloJanelaPesquisa = "Pesquisar Tensão de Isolação de Ramal"
        f.p1FormOrigem = pFormOrigem
        f.p2MetodoOrigem = pMetodoOrigem
        ' Unqualified table name, resolved against the connection's default database.
        f.p3Tabela = "`ramal_tensao_isolacao`"
        f.p4CriterioOpcional = pCriterioOpcional
        f.p5OrdemListagem = ""

        f.p6Colunas = modPesquisa.p6_tensaoIsolacaoRamal_colunas
        f.p7ColunasLista = modPesquisa.p7_tensaoIsolacaoRamal_colunasLista
        f.p8ColunasFiltro = modPesquisa.p8_tensaoIsolacaoRamal_colunasFiltro
        f.p9RetornarResultado = True
        f.p10GroupBy = ""
        f.Show(pFormOrigem)

    End Sub

    ''' <summary>
    ''' Takes no database parameter.
    ''' </summary>
    Public Shared Sub PesquisarTipoFase(ByRef pFormOrigem As Form, _
                                             ByVal pMetodoOrigem As String, _
                                             Optional ByVal pCriterioOpcional As String = "")

        Dim f As New Apoio.UI.frmPesquisaSimples
        f.p0TituloJanelaPesquisa = "Pesquisar Tipo de Fase"
        f.p1FormOrigem = pFormOrigem
        f.p2MetodoOrigem = pMetodoOrigem
        ' Unqualified table name, resolved against the connection's default database.
        f.p3Tabela = "`tipo_fase`"
        f.p4CriterioOpcional = pCriterioOpcional
        f.p5OrdemListagem = ""

        f.p6Colunas = modPesquisa.p6_tipoFase_colunas
        f.p7ColunasLista = modPesquisa.p7_tipoFase_colunasLista
        f.p8ColunasFiltro = modPesquisa.p8_tipoFase_colunasFiltro
        f.p9RetornarResultado = True
        f.p10GroupBy = ""
        f.Show(pFormOrigem)

    End Sub

    ''' <summary>
    ''' Takes no database parameter and reads the name from a shared field instead.
    ''' </summary>
    Public Shared Sub PesquisarTipoMedidor(ByRef pFormOrigem As Form, _
                     ByVal pMetodoOrigem As String, _
                     Optional ByVal pCriterioOpcional As String = "")

        Dim f As New Apoio.UI.frmPesquisaSimples
        f.p0TituloJanelaPesquisa = "Pesquisar Tipos de Medidor"
        f.p1FormOrigem = pFormOrigem
        f.p2MetodoOrigem = pMetodoOrigem
        ' The database name is read from Modulos.classPrincipal.strBD_Medicao when the method
        ' runs, so a change to that field affects the next search opened. Callers cannot choose a
        ' different database.
        f.p3Tabela = Modulos.classPrincipal.strBD_Medicao & ".`tipo_medidor`"
        f.p4CriterioOpcional = pCriterioOpcional
        f.p5OrdemListagem = ""

        f.p6Colunas = modPesquisa.p6_tipoMedidor_colunas
        f.p7ColunasLista = modPesquisa.p7_tipoMedidor_colunasLista
        f.p8ColunasFiltro = modPesquisa.p8_tipoMedidor_colunasFiltro
        f.p9RetornarResultado = True
        f.p10GroupBy = ""
        f.Show(pFormOrigem)

    End Sub

    ''' <summary>
    ''' Same sequence as PesquisarCorrente, over the tipo_medidor_almox table. The database name
    ''' comes from the caller, not the shared field.
    ''' </summary>
    Public Shared Sub PesquisarTipoMedidorAlmox(ByRef pFormOrigem As Form, _
                            ByVal pMetodoOrigem As String, _
                            ByVal pStrBD_Medicao As String, _
                            Optional ByVal pCriterioOpcional As String = "")

        Dim f As New Apoio.UI.frmPesquisaSimples
        f.p0TituloJanelaPesquisa = "Pesquisar Tipo de Medidor (Almox)"
        f.p1FormOrigem = pFormOrigem
        f.p2MetodoOrigem = pMetodoOrigem
        ' Unquoted database prefix followed by the backticked table name.
        f.p3Tabela = pStrBD_Medicao & ".`tipo_medidor_almox`"
        f.p4CriterioOpcional = pCriterioOpcional
        f.p5OrdemListagem = ""

        f.p6Colunas = modPesquisa.p6_tipoMedidorAlmox_colunas
        f.p7ColunasLista = modPesquisa.p7_tipoMedidorAlmox_colunasLista
        f.p8ColunasFiltro = modPesquisa.p8_tipoMedidorAlmox_colunasFiltro

        f.p9RetornarResultado = True
        f.p10GroupBy = ""
        f.Show(pFormOrigem)

    End Sub

    ''' <summary>
    ''' Takes no database parameter. The name comes from the shared field.
    ''' </summary>
    Public Shared Sub PesquisarTipoPadraoMedicao(ByRef pFormOrigem As Form, _
                     ByVal pMetodoOrigem As String, _
                     Optional ByVal pCriterioOpcional As String = "")

        Dim f As New Apoio.UI.frmPesquisaSimples
        f.p0TituloJanelaPesquisa = "Pesquisar Tipo de Padrão de Medição"
        f.p1FormOrigem = pFormOrigem
        f.p2MetodoOrigem = pMetodoOrigem
        ' Reads Modulos.classPrincipal.strBD_Medicao at call time, as PesquisarTipoMedidor does.
        f.p3Tabela = Modulos.classPrincipal.strBD_Medicao & ".`tipo_padrao_medicao`"
        f.p4CriterioOpcional = pCriterioOpcional
        f.p5OrdemListagem = ""

        f.p6Colunas = modPesquisa.p6_padraoMedicao_colunas
        f.p7ColunasLista = modPesquisa.p7_padraoMedicao_colunasLista
        f.p8ColunasFiltro = modPesquisa.p8_padraoMedicao_colunasFiltro
        f.p9RetornarResultado = True
        f.p10GroupBy = ""
        f.Show(pFormOrigem)

    End Sub

    ''' <summary>
    ''' Takes no database parameter. Rows are ordered by id.
    ''' </summary>
    Public Shared Sub PesquisarTipoUnidadeTransformadora(ByRef pFormOrigem As Form, _
                           ByVal pMetodoOrigem As String, _
                           Optional ByVal pCriterioOpcional As String = "")

        Dim f As New Apoio.UI.frmPesquisaSimples
        f.p0TituloJanelaPesquisa = "Pesquisar Tipo de Unidade Transformadora"
        f.p1FormOrigem = pFormOrigem
        f.p2MetodoOrigem = pMetodoOrigem
        ' Neither the table name nor the ordering column is backtick-quoted here. That parses the
        ' same as the quoted form as long as they are not reserved words.
        f.p3Tabela = Modulos.classPrincipal.strBD_Medicao & ".tipo_unidade"
        f.p4CriterioOpcional = pCriterioOpcional
        f.p5OrdemListagem = "id"

        f.p6Colunas = modPesquisa.p6_unidadeTrans_colunas
        f.p7ColunasLista = modPesquisa.p7_unidadeTrans_colunasLista
        f.p8ColunasFiltro = modPesquisa.p8_unidadeTrans_colunasFiltro
        f.p9RetornarResultado = True
        f.p10GroupBy = ""
        f.Show(pFormOrigem)

    End Sub

    ''' <summary>
    ''' Takes no database parameter. Rows are ordered by id.
    ''' </summary>
    Public Shared Sub PesquisarTransformador(ByRef pFormOrigem As Form, _
                      ByVal pMetodoOrigem As String, _
                      Optional ByVal pCriterioOpcional As String = "")

        Dim f As New Apoio.UI.frmPesquisaSimples
        f.p0TituloJanelaPesquisa = "Pesquisar Transformador"
        f.p1FormOrigem = pFormOrigem
        f.p2MetodoOrigem = pMetodoOrigem
        ' The database name comes from the shared field at call time.
        f.p3Tabela = Modulos.classPrincipal.strBD_Medicao & ".`transformador`"
        f.p4CriterioOpcional = pCriterioOpcional
        f.p5OrdemListagem = "`id`"

        f.p6Colunas = modPesquisa.p6_transformador_colunas
        f.p7ColunasLista = modPesquisa.p7_transformador_colunasLista
        f.p8ColunasFiltro = modPesquisa.p8_transformador_colunasFiltro
        f.p9RetornarResultado = True
        f.p10GroupBy = ""
        f.Show(pFormOrigem)

    End Sub

    ''' <summary>
    ''' Takes no database parameter. Users are read from the fixed nss database and ordered by id.
    ''' </summary>
    Public Shared Sub PesquisarUsuario(ByRef pFormOrigem As Form, _
                        ByVal pMetodoOrigem As String, _
                        Optional ByVal pCriterioOpcional As String = "")

        Dim f As New Apoio.UI.frmPesquisaSimples
        f.p0TituloJanelaPesquisa = "Pesquisar Usuário"
        f.p1FormOrigem = pFormOrigem
        f.p2MetodoOrigem = pMetodoOrigem
        ' Fixed database and table, both backtick-quoted.
        f.p3Tabela = "`nss`.`usuarios`"
        f.p4CriterioOpcional = pCriterioOpcional
        f.p5OrdemListagem = "`id`"

        f.p6Colunas = modPesquisa.p6_usuario_colunas
        f.p7ColunasLista = modPesquisa.p7_usuario_colunasLista
        f.p8ColunasFiltro = modPesquisa.p8_usuario_colunasFiltro
        f.p9RetornarResultado = True
        f.p10GroupBy = ""
        f.Show(pFormOrigem)

    End Sub

End Class
